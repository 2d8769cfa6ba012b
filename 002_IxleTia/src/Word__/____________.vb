' Checks whether the active window shows the document map (the navigation pane) by comparing
' Window.DocumentMap with the Boolean 判定 argument. 判定 yields False on any exception, and 判定検査
' reports the live setting.
Namespace Word基準
' オブジェクト分類：閲覧
Public Class ナビゲーションウィンドウ
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "ナビゲーションウィンドウ"

        Me.m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As [String]) As Boolean
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            ' The setting is read from ActiveWindow, not ActiveDocument, because it belongs to the
            ' window, so another window on the same document can differ.
            Return Me.App.ActiveWindow.DocumentMap = ArgmentArray(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As [String]) As [String]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, Me.App.ActiveWindow.DocumentMap)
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
