' Checks the text of one reply to one comment in the active document against a pattern. The
' comment and reply numbers select positions in Word's comment and reply collections. The text is
' matched with the VB Like operator rather than tested for equality.
Namespace Word基準
' オブジェクト分類：閲覧
Public Class コメント_返信_Like
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "コメント_返信_Like"
        ' Word collections are 1-based, so the arguments 1, 1 select the first reply of the first
        ' comment.
        Me.m_ArgmentsPattern判定 = "ByVal コメント番号 As Integer, ByVal 返信番号 As Integer, ByVal 内容 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As [String]) As Boolean
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Like honours wildcards, so 内容 "*OK*" matches any reply text containing OK. A missing
            ' comment or reply throws, which returns False.
            Return Me.App.ActiveDocument.Comments(ArgmentArray(0)).Replies(ArgmentArray(1)).Range.Text Like ArgmentArray(2)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As [String]) As [String]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, Me.App.ActiveDocument.Comments(ArgmentArray(0)).Replies(ArgmentArray(1)).Range.Text)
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
