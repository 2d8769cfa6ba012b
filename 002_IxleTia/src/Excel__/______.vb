' Checks whether a column range on a worksheet is wider or narrower than a given width. 判定 returns
' the comparison as a Boolean. 判定検査 makes the same comparison but hands the result, or the error
' text, to Get判定検査 to build a report string. Both methods parse the same argument pattern, and App
' reaches Excel through the shared Office構造.
Imports Microsoft.Office.Interop

Namespace Excel基準

    Public Class 列_幅_大小
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "列_幅_大小"
            ' The order of this pattern fixes the Argment indices: 0 is the direction flag, 1 the
            ' column range such as "B:C", 2 the width and 3 the sheet number.
            m_ArgmentsPattern判定 = "ByVal 大なり As Boolean, ByVal 列範囲 As String, ByVal 幅 As Double, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            'アーギュメント取得
            Try
                Dim Argment As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Both comparisons are strict, so a width equal to the threshold, for example 8.43
                ' against 8.43, gives False in either direction.
                If Argment(0) = True Then
                    '大なり
                    Return App.Worksheets(Integer.Parse(Argment(3))).Columns(Argment(1)).ColumnWidth > Argment(2)
                Else
                    '小なり
                    Return App.Worksheets(Integer.Parse(Argment(3))).Columns(Argment(1)).ColumnWidth < Argment(2)
                End If
            Catch Exception As Exception
                ' A bad sheet number, an invalid range or an unparsable argument lands here and
                ' counts as not matching.
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argment As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                If Argment(0) = True Then
                    '大なり
                    Return Get判定検査(Argments, App.Worksheets(Integer.Parse(Argment(3))).Columns(Argment(1)).ColumnWidth > Argment(2))
                Else
                    '小なり
                    Return Get判定検査(Argments, App.Worksheets(Integer.Parse(Argment(3))).Columns(Argment(1)).ColumnWidth < Argment(2))
                End If
            Catch Exception As Exception
                ' The exception message takes the place of the result, so the report shows why the
                ' check could not run.
                Return Get判定検査(Argments, Exception.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

    End Class

End Namespace
