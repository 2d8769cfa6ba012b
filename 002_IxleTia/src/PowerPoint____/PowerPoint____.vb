' Records what a user did in PowerPoint into shared properties that other code reads back as
' results. スライドショー実行 listens to slide-show events on the Application held in its WithEvents field:
' it notes the starting position, each position shown, and the pointer settings when the show
' ends. The other classes each have a command-bar click handler that writes a fixed text or, in
' コメントの確認, raises a count. All state is Shared, so creating any instance resets that class's
' results for every caller.
Option Explicit On

Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Namespace PowerPointイベント
    <Serializable()>
    Public Class スライドショー実行
        ''' <summary>
        ''' WithEvents binds the three Handles methods below to this field, so only the Application
        ''' assigned here has its slide-show events recorded.
        ''' </summary>
        Private Shared WithEvents EventApp As PowerPoint.Application
        Public Shared Property スライドショー最後まで実行の結果 As String
        ''' <summary>
        ''' Resets the shared results to an empty string, position 0 and no list.
        ''' </summary>
        Public Sub New()
            スライドショー最後まで実行の結果 = ""
            開始スライド番号 = 0
            表示したスライド番号 = Nothing
        End Sub

        Public Shared Property 開始スライド番号 As Integer
        ''' <summary>
        ''' Holds one CurrentShowPosition per slide change, in order. It must be given an ArrayList
        ''' before the show advances, because the constructor and Remove leave it Nothing.
        ''' </summary>
        Public Shared Property 表示したスライド番号 As ArrayList
        Public Shared Property ポインタータイプ As PowerPoint.PpSlideShowPointerType
        Public Shared Property ポインター色 As Integer
        Public Shared Sub Add()
        End Sub

        ''' <summary>
        ''' Assigning Nothing to a WithEvents field detaches its handlers, so later shows no longer
        ''' change the results. Any exception here is swallowed.
        ''' </summary>
        Public Shared Sub Remove()
            Try
                EventApp = Nothing
                スライドショー最後まで実行の結果 = ""
                開始スライド番号 = 0
                表示したスライド番号 = Nothing
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Stores the completion text, then the pointer type and its colour as an RGB integer, read
        ''' from the ending show's view.
        ''' </summary>
        Private Shared Sub EventApp_SlideShowEnd(ByVal Pres As PowerPoint.Presentation) Handles EventApp.SlideShowEnd
            スライドショー最後まで実行の結果 = "スライドショー最後まで実行"
            ポインタータイプ = Pres.SlideShowWindow.View.PointerType
            ポインター色 = Pres.SlideShowWindow.View.PointerColor.RGB
        End Sub

        ''' <summary>
        ''' CurrentShowPosition is the position within the running show, so a show started from its
        ''' third slide stores 3.
        ''' </summary>
        Private Shared Sub EventApp_SlideShowBegin(ByVal Wn As PowerPoint.SlideShowWindow) Handles EventApp.SlideShowBegin
            開始スライド番号 = Wn.View.CurrentShowPosition
        End Sub

        ''' <summary>
        ''' Appends rather than replaces, so a position shown twice appears twice in the list.
        ''' </summary>
        Private Shared Sub EventApp_SlideShowNextSlide(ByVal Wn As PowerPoint.SlideShowWindow) Handles EventApp.SlideShowNextSlide
            表示したスライド番号.Add(Wn.View.CurrentShowPosition)
        End Sub
    End Class

    <Serializable()>
    Public Class 印刷プレビュー
        Public Shared Property 印刷プレビューの結果 As String
        Private Shared EventApp As PowerPoint.Application
        Private Shared EventCtrl1 As CommandBarButton
        Private Shared EventCtrl2 As CommandBarButton
        Public Sub New()
            印刷プレビューの結果 = ""
        End Sub

        Public Shared Sub Add()

        End Sub

        ''' <summary>
        ''' CancelDefault is left unchanged, so the button's own command still runs after the text
        ''' is set.
        ''' </summary>
        Private Shared Sub EventCtrl1_Click(ByVal Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)
            印刷プレビューの結果 = "印刷プレビュー"
        End Sub

        ''' <summary>
        ''' Writes the same text as EventCtrl1_Click, so the result cannot tell which of the two
        ''' buttons was pressed.
        ''' </summary>
        Private Shared Sub EventCtrl2_Click(ByVal Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)
            印刷プレビューの結果 = "印刷プレビュー"
        End Sub

    End Class

    <Serializable()>
    Public Class 印刷プレビュー_スライド枠を表示
        Public Shared Property 印刷プレビュー_スライド枠を表示の結果 As String
        Private Shared EventApp As PowerPoint.Application
        Private Shared EventCtrl1 As CommandBarButton
        Public Sub New()
            印刷プレビュー_スライド枠を表示の結果 = ""
        End Sub

        Public Shared Sub Add()

        End Sub

        ''' <summary>
        ''' CancelDefault stays unchanged, and repeated clicks leave the same text.
        ''' </summary>
        Private Shared Sub EventCtrl1_Click(ByVal Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)
            印刷プレビュー_スライド枠を表示の結果 = "印刷プレビュー_スライド枠を表示"
        End Sub

    End Class

    <Serializable()>
    Public Class コメントの確認
        Private Shared EventApp As PowerPoint.Application
        Private Shared EventCtrl1 As CommandBarButton
        ''' <summary>
        ''' Counts clicks instead of storing text, starting from 0 for each new instance.
        ''' </summary>
        Public Shared Property コメントの確認の回数 As Integer
        Public Sub New()
            コメントの確認の回数 = 0
        End Sub

        Public Shared Sub Add()

        End Sub

        ''' <summary>
        ''' Each click adds one, so three clicks give 3.
        ''' </summary>
        Private Shared Sub EventCtrl1_Click(ByVal Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)
            コメントの確認の回数 = コメントの確認の回数 + 1
        End Sub

    End Class

    <Serializable()>
    Public Class プレゼンテーションにすべての変更を適用
        Public Shared Property プレゼンテーションにすべての変更を適用の結果 As String
        Private Shared EventApp As PowerPoint.Application
        Private Shared EventCtrl1 As CommandBarButton
        Public Sub New()
            プレゼンテーションにすべての変更を適用の結果 = ""
        End Sub

        Public Shared Sub Add()

        End Sub

        ''' <summary>
        ''' The text only marks that a click happened; clicking again changes nothing.
        ''' </summary>
        Private Shared Sub EventCtrl1_Click(ByVal Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)
            プレゼンテーションにすべての変更を適用の結果 = "プレゼンテーションにすべての変更を適用"
        End Sub

    End Class

    <Serializable()>
    Public Class 現在のスライドにすべての変更を反映しない
        Public Shared Property 現在のスライドにすべての変更を反映しないの結果 As String
        Private Shared EventApp As PowerPoint.Application
        Private Shared EventCtrl1 As CommandBarButton
        Public Sub New()
            現在のスライドにすべての変更を反映しないの結果 = ""
        End Sub

        Public Shared Sub Add()

        End Sub

        ''' <summary>
        ''' Sets a fixed text on click without cancelling the button's own command.
        ''' </summary>
        Private Shared Sub EventCtrl1_Click(ByVal Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)
            現在のスライドにすべての変更を反映しないの結果 = "現在のスライドにすべての変更を反映しない"
        End Sub
    End Class

    <Serializable()>
    Public Class プレゼンテーションへのすべての変更を反映しない
        Public Shared Property プレゼンテーションへのすべての変更を反映しないの結果 As String
        Private Shared EventApp As PowerPoint.Application
        Private Shared EventCtrl1 As CommandBarButton
        Public Sub New()
            プレゼンテーションへのすべての変更を反映しないの結果 = ""
        End Sub

        Public Shared Sub Add()

        End Sub

        ''' <summary>
        ''' Sets a fixed text on click; only a new instance clears it back to empty.
        ''' </summary>
        Private Shared Sub EventCtrl1_Click(ByVal Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)
            プレゼンテーションへのすべての変更を反映しないの結果 = "プレゼンテーションへのすべての変更を反映しない"
        End Sub
    End Class

    <Serializable()>
    Public Class 校閲結果の差し込み終了
        Public Shared Property 校閲結果の差し込み終了の結果 As String
        Private Shared EventApp As PowerPoint.Application
        Private Shared EventCtrl1 As CommandBarButton
        Public Sub New()
            校閲結果の差し込み終了の結果 = ""
        End Sub

        Public Shared Sub Add()

        End Sub
        ''' <summary>
        ''' Sets a fixed text on click, which stays until a new instance resets it.
        ''' </summary>
        Private Shared Sub EventCtrl1_Click(ByVal Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)
            校閲結果の差し込み終了の結果 = "校閲結果の差し込み終了"
        End Sub
    End Class

End Namespace
