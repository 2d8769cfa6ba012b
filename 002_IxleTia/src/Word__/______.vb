' Checks how many panes the active Word window is split into, against an expected number given as
' the single 数 argument. 判定 returns the comparison, and 判定検査 reports the live count, or the
' exception message if reading fails.
Namespace Word基準
' オブジェクト分類：閲覧
Public Class 分割画面_数
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "分割画面_数"

        Me.m_ArgmentsPattern判定 = "ByVal 数 As Integer"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As [String]) As Boolean
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            ' An unsplit window has one pane and a split window has two, so an argument of 2 tests
            ' for a split view.
            Return Me.App.ActiveWindow.Panes.Count = ArgmentArray(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As [String]) As [String]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, Me.App.ActiveWindow.Panes.Count)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
End Namespace
