' Checks whether a workbook with a given name is open in the Excel application. 判定 walks the
' Workbooks collection by 1-based index and sets a flag when a workbook's Name equals the expected
' file name. It returns False on any error. 判定検査 only validates the arguments, then reports an
' empty actual value or the parse error message.
Imports IxleTia.Excel基準

Namespace Excel基準
    Public Class 特定のファイルが開いているか調べる
        Inherits Office基準


        Public Sub New( _
            ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "特定のファイルが開いているか調べる"

            m_ArgmentsPattern判定 = "ByVal ファイル名 As String"

            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

        End Sub


        Public Overrides Function 判定( _
            ByVal Argments As String) As Boolean
            ' ワークブックの数だけ検索して判定すること.
            Try
                Dim ArgmentList As ArrayList
                ArgmentList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Dim iCounter As Integer
                Dim bFlag As Boolean = False
                ' Workbooks is indexed from 1, so the loop runs from 1 to Count. With no workbooks
                ' open the loop body never runs, and the result is False.
                For iCounter = 1 To App.Workbooks.Count
                    ' Name is the file name with its extension and without its folder, for example
                    ' Book1.xlsx, so the argument must take that form. A second match only sets
                    ' the flag again.
                    If (App.Workbooks(iCounter).Name = ArgmentList(0)) Then
                        bFlag = True
                    End If
                Next
                Return bFlag
            Catch ex As Exception
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査( _
                ByVal Argments As String) As String
            Try
                Dim ArgmentList As ArrayList
                ArgmentList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' No actual value is gathered, so the report carries an empty string whether or
                ' not the file is open.
                Return Get判定検査(Argments, "")
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property


    End Class


End Namespace
