' Checks that one control on a named Access report has the expected foreground color, and returns
' the actual color for inspection. The report is opened hidden in preview, then the control is
' found by name in its Controls collection.
Imports Microsoft.Office.Interop

Namespace Access基準
Public Class レポート_コントロール_前景色
    Inherits Office基準


    Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "レポート_コントロール_前景色"
        ' Args(0) is the expected color as an Integer, Args(1) the control name and Args(2) the
        ' report name; the order of this pattern sets these indexes.
        m_ArgmentsPattern判定 = "ByVal 色 As Integer, ByVal コントロール名 As String, ByVal レポート名 As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Access操作.レポートを開く(CStr(Args(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)

            Return App.Reports(Args(2)).Controls(Args(1)).ForeColor = Args(0)
        Catch ex As Exception
            ' A missing report or control, or any other exception, gives False.
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Access操作.レポートを開く(CStr(Args(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)

            Return Get判定検査(Argments, CStr(App.Reports(Args(2)).Controls(Args(1)).ForeColor))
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
