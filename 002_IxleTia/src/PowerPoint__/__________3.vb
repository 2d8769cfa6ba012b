' Records the slide positions of a running slide show and checks them against an expected start
' and end. Events arrive through the WithEvents field. SlideShowBegin stores the opening position,
' and each SlideShowNextSlide overwrites the end position. Setup zeroes both positions and
' reattaches the handlers. Remove zeroes them and detaches the handlers, so a check sees only the
' show run between those two calls.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class スライドショー_実行3
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライドショー_実行3"
        m_ArgmentsPattern判定 = "ByVal 開始スライド As Integer, ByVal 終了スライド As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
        ' Assigning the WithEvents field here attaches both handlers as soon as the object is
        ' built, even before Setup runs.
        m_eApp = Office構造.App
    End Sub

    Private WithEvents m_eApp As PowerPoint.Application

    Private m_開始スライド As Integer
    Private m_終了スライド As Integer


    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Both fields stay 0 until events fire, so an expected start of 0 and end of 0 passes
            ' when no show has run.
            Return m_開始スライド = arrArgments(0) AndAlso m_終了スライド = arrArgments(1)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Reports the pair as start：end. For example, a show that began at slide 1 and last
            ' advanced to slide 5 reports 1：5.
            Return Get判定検査(Argments, m_開始スライド & "：" & m_終了スライド)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

    Public Overrides Sub Setup(ByVal Argments As String)
        m_開始スライド = 0
        m_終了スライド = 0
        m_eApp = App
    End Sub

    Public Overrides Sub Remove(ByVal Argments As String)
        m_開始スライド = 0
        m_終了スライド = 0
        m_eApp = Nothing
    End Sub


    Private Sub eApp_SlideShowBegin(ByVal Wn As Microsoft.Office.Interop.PowerPoint.SlideShowWindow) Handles m_eApp.SlideShowBegin
        m_開始スライド = Wn.View.CurrentShowPosition
    End Sub

    Private Sub eApp_SlideShowNextSlide(ByVal Wn As Microsoft.Office.Interop.PowerPoint.SlideShowWindow) Handles m_eApp.SlideShowNextSlide
        ' Each advance overwrites this field, so it holds the position of the latest NextSlide
        ' event, not the highest one reached.
        m_終了スライド = Wn.View.CurrentShowPosition
    End Sub

End Class
End Namespace
