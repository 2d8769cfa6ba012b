' Checks which icon set a numbered conditional format on a range uses. The range is given by
' address and the worksheet by index, defaulting to 1. 判定 compares the format's IconSet.ID with
' the expected number. 判定検査 reports the actual ID, or the exception message.
Namespace Excel基準
    Public Class 条件付き書式_アイコンセット_種類
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "条件付き書式_アイコンセット_種類"
            m_ArgmentsPattern判定 = "ByVal 範囲 As String, ByVal 条件付き書式番号 As Integer, ByVal 値 As Long, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

#Region "判定"

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' The chain is late-bound. If the chosen condition has no IconSet member or the
                ' index is out of range, the access throws and the method returns False.
                Return (App.Worksheets(Integer.Parse(Arrayparams(3))).Range(Arrayparams(0)).FormatConditions(Integer.Parse(Arrayparams(1))).IconSet.ID = Arrayparams(2))
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

#Region "判定検査"

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' The reading passes through the same lookup chain as 判定, so any error it hits is
                ' reported as its message text.
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(Arrayparams(3))).Range(Arrayparams(0)).FormatConditions(Integer.Parse(Arrayparams(1))).IconSet.ID)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

#End Region

#Region " プロパティ "

        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

#End Region

    End Class
End Namespace
