' Checks whether a worksheet's page setup centres the printout horizontally, comparing
' CenterHorizontally with an expected Boolean. The constructor supplies the argument pattern used
' for parsing in both methods. 判定 returns the comparison. 判定検査 reports the current setting, or an
' exception message, through Get判定検査.
Imports Microsoft.Office.Interop

Namespace Excel基準
    Public Class ページ設定_水平中央配置
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "ページ設定_水平中央配置"

            ' The pattern declares the expected value as Boolean, followed by an optional sheet
            ' number.
            m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""

            m_備考 = ""

        End Sub

        Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Index 0 holds the expected flag and index 1 the sheet number. Any exception,
                ' such as a non-numeric sheet number, makes the check return False.
                Return (App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.CenterHorizontally = args.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The current CenterHorizontally value is reported as is, or the exception message
                ' if lookup fails.
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.CenterHorizontally)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

    End Class
End Namespace
