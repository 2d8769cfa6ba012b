' Checks whether the active workbook's saved state matches an expected Boolean, under the rule ID
' "保存". 判定 parses the argument string against a one-parameter pattern and compares that value with
' Saved. 判定検査 reports the actual Saved value through the inherited Get判定検査, or reports the
' exception message if any step fails.
Imports IxleTia.Excel基準

Namespace Excel基準
    Public Class 保存
        Inherits Office基準


        Public Sub New( _
            ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "保存"

            m_ArgmentsPattern判定 = _
                    "ByVal 判定 As Boolean"

            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

        End Sub


        Public Overrides Function 判定( _
            ByVal Argments As String) As Boolean

            Try
                Dim ArgmentList As ArrayList
                ArgmentList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' ArgmentList(0) is compared through late-bound equality, so the parsed value is
                ' converted to Boolean. If ActiveWorkbook is Nothing, reading Saved throws and the
                ' Catch returns False.
                Return App.ActiveWorkbook.Saved = ArgmentList(0)
            Catch ex As Exception
                Return False
            End Try


        End Function

        Public Overrides Function 判定検査( _
                ByVal Argments As String) As String
            Try
                Dim ArgmentList As ArrayList
                ' The arguments are parsed only so that a malformed string reaches the Catch and
                ' is reported as an error. The parsed list is not otherwise used here.
                ArgmentList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Return Get判定検査(Argments, App.ActiveWorkbook.Saved)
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
