' Tracks whether a given cell on a named sheet was changed to an expected value. SheetChange takes
' a sheet and a changed range and compares the sheet name, cell address and displayed text with
' the values held in fields. On a match it latches m_結果 to True. 判定 compares that flag with the
' expected Boolean, and 判定検査 reports it as text. The setup pattern supplies the value, address and
' sheet name.
Namespace Excel基準
    Public Class セルの変更後
        Inherits Office基準

        Private WB As Microsoft.Office.Interop.Excel.Workbook
        Private m_値 As Object
        Private m_セル番地 As String
        Private m_シート名 As String
        ''' <summary>
        ''' Once set to True, nothing here resets it, so later edits to the cell do not undo a
        ''' match.
        ''' </summary>
        Private m_結果 As Boolean = False

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "セルの変更後"
            m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
            m_ArgmentsPatternSetup = "ByVal 値 As Object, ByVal セル番地 As String, ByVal シート名 As String"
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

#Region "判定"

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Return (m_結果 = Arrayparams(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

#Region "判定検査"


        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Return Get判定検査(Argments, CStr(m_結果))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

#End Region

        Private Sub SheetChange(ByVal Sh As Object, ByVal Target As Microsoft.Office.Interop.Excel.Range)
            If Sh.name = m_シート名 Then
                ' Range.Address defaults to absolute form such as "$A$1", so the stored address
                ' must use that form. A multi-cell change such as "$A$1:$B$2" does not match a
                ' single-cell address.
                If Target.Address = m_セル番地 Then
                    ' The displayed Text is compared, not the underlying value, so number
                    ' formatting affects the match.
                    If Target.Text = m_値 Then
                        m_結果 = True
                        Exit Sub
                    End If
                End If
            End If
        End Sub

#Region " プロパティ "
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

#End Region
    End Class
End Namespace
