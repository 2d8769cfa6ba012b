' Checks the view type of the active window's active pane against an expected WdViewType. 判定
' compares the parsed value with View.Type and returns False if reading it throws. 判定検査 hands the
' actual view type, or the exception message, to Get判定検査.
Namespace Word基準
Public Class 表示モード
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "表示モード"
        m_ArgmentsPattern判定 = "ByVal モード As Word.WdViewType"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' The comparison is on the enum's underlying number, so the parsed argument must
            ' resolve to that same number.
            Return (App.ActiveWindow.ActivePane.View.Type = l.Item(0))

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActiveWindow.ActivePane.View.Type)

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
