' Checks the GroupOn setting of one group level on a named Access report and returns the actual
' setting for inspection. After parsing, each method opens the report hidden in preview, since
' App.Reports reaches only open reports, then reads GroupLevel by its number.
Imports Microsoft.Office.Interop

Namespace Access基準
Public Class レポート_グループレベル_グループ化の方法
    Inherits Office基準


    Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "レポート_グループレベル_グループ化の方法"
        ' Args(0) is the expected value as a Short, Args(1) the group level number and Args(2) the
        ' report name.
        m_ArgmentsPattern判定 = "ByVal 方法 As Short, ByVal グループレベル番号 As Integer, ByVal レポート名 As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Access操作.レポートを開く(CStr(Args(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)

            Return App.Reports(Args(2)).GroupLevel(Args(1)).GroupOn = Args(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Access操作.レポートを開く(CStr(Args(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)

            ' Because the value passes through CStr, the output shows it as a number.
            Return Get判定検査(Argments, CStr(App.Reports(Args(2)).GroupLevel(Args(1)).GroupOn))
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
