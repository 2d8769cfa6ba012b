' Checks that a named Access report's printer is set to the expected number of columns
' (ItemsAcross), and returns the actual count for inspection. 判定 compares and maps any exception
' to False, while 判定検査 hands Get判定検査 either the count as text or the exception message.
Imports Microsoft.Office.Interop

Namespace Access基準
Public Class レポート_印刷_列数
    Inherits Office基準


    Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "レポート_印刷_列数"
        ' Args(0) is the expected column count and Args(1) the report name.
        m_ArgmentsPattern判定 = "ByVal 列数 As Integer, ByVal レポート名 As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The report must be opened before App.Reports is indexed, and the hidden window mode
            ' keeps it off screen.
            Access操作.レポートを開く(CStr(Args(1)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)

            Return App.Reports(Args(1)).Printer.ItemsAcross = Args(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Access操作.レポートを開く(CStr(Args(1)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
            Return Get判定検査(Argments, CStr(App.Reports(Args(1)).Printer.ItemsAcross))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作 As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property

End Class
End Namespace
