' Records the slide a slideshow starts on and checks it against an expected number. The
' constructor and Setup point the event-bound m_eApp at the application, so SlideShowBegin stores
' CurrentShowPosition in m_開始スライド; Setup also clears the stored value, and Remove clears it and
' drops the event hookup. Setup must run before the show starts and 判定 after it, otherwise the
' compared value is the 0 left by the reset.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
Public Class スライドショー_実行
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライドショー_実行"
        m_ArgmentsPattern判定 = "開始スライド As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
        m_eApp = Office構造.App
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The recorded start slide is compared, not the live show position, so a show that has
            ' since moved on still passes.
            Return (m_開始スライド = Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, m_開始スライド)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

    Public Overrides Sub Setup(Argments As String)
        m_開始スライド = Nothing
        m_eApp = App
    End Sub

    Public Overrides Sub Remove(Argments As String)
        m_開始スライド = Nothing
        m_eApp = Nothing
    End Sub

    Private WithEvents m_eApp As Microsoft.Office.Interop.PowerPoint.Application

    Private Sub eApp_SlideShowBegin(Wn As Microsoft.Office.Interop.PowerPoint.SlideShowWindow) Handles m_eApp.SlideShowBegin
        m_開始スライド = Wn.View.CurrentShowPosition
    End Sub

    Private m_開始スライド As Integer
End Class
End Namespace
