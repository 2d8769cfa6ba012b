' Two checks watch PowerPoint while it runs instead of reading the document. One records which
' slide a slide show starts on, using application events; the other polls the foreground window to
' detect the presenter view. Both keep what they observe in a field that 判定 and 判定検査 only read, so
' the result depends on what happened between construction or Setup and the check.
Imports IxleTia.Constants
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports IxleTia.UserControls

Namespace PowerPoint基準
    ''' <summary>
    ''' Records the slide position that a slide show opens on, and compares it with the expected
    ''' start slide.
    ''' </summary>
    Public Class スライドショー_実行2
        Inherits Office基準

        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スライドショー_実行2"
            m_ArgmentsPattern判定 = "開始スライド As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

            m_eApp = Office構造.App

        End Sub

        ''' <summary>
        ''' Because this field is declared WithEvents, assigning the application in the constructor
        ''' or in Setup attaches the handlers below, and assigning Nothing detaches them.
        ''' </summary>
        Private WithEvents m_eApp As Microsoft.Office.Interop.PowerPoint.Application


        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

        Private m_開始スライド As Integer
        Private m_SlideNumber As Integer


        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Until a show begins after construction, Setup or Remove, the stored value is 0,
                ' so an expected 1 fails.
                Return (m_開始スライド = s.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, m_開始スライド)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' Resets the recorded start slide and re-hooks the application events, so only a show
        ''' started after Setup is counted.
        ''' </summary>
        Public Overrides Sub Setup(ByVal Argments As String)
            m_開始スライド = 0
            m_eApp = App
        End Sub
        ''' <summary>
        ''' Clearing the WithEvents field detaches the event handlers, so later shows no longer
        ''' update the recorded value.
        ''' </summary>
        Public Overrides Sub Remove(ByVal Argments As String)
            m_開始スライド = 0
            m_eApp = Nothing
        End Sub

        Private Sub m_eApp_SlideSelectionChanged(ByVal SldRange As Microsoft.Office.Interop.PowerPoint.SlideRange) Handles m_eApp.SlideSelectionChanged
            ' Keeps the most recently selected slide. If
            ' nothing has been selected yet, this is still 0.
            m_SlideNumber = SldRange.SlideNumber
        End Sub

        Private Sub eApp_SlideShowBegin(ByVal Wn As Microsoft.Office.Interop.PowerPoint.SlideShowWindow) Handles m_eApp.SlideShowBegin
            ' The start slide is the position the show window opens on.
            m_開始スライド = Wn.View.CurrentShowPosition
        End Sub
    End Class
    ''' <summary>
    ''' Reports True once the presenter view window has been seen active; the argument string is
    ''' ignored.
    ''' </summary>
    Public Class スライドショー_発表者ビュー
        Inherits Office基準

        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スライドショー_発表者ビュー"
            m_ArgmentsPattern判定 = "プレゼンテーションファイル名pptx As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

            m_発表者ビュー = False
            ' The one-second timer starts at construction, not in Setup, and runs until Remove
            ' stops it.
            timer.Interval = 1000 : timer.Start()
        End Sub

        ''' <summary>
        ''' A Windows Forms timer raises Tick through the message loop, so the flag updates only
        ''' while that loop is running.
        ''' </summary>
        Private WithEvents timer As New Timer
        Private m_発表者ビュー As Boolean

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Return (m_発表者ビュー)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Return Get判定検査(Argments, m_発表者ビュー)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Public Overrides Sub Setup(ByVal Argments As String)

        End Sub
        Public Overrides Sub Remove(ByVal Argments As String)
            timer.Stop()
        End Sub

        Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
            '発表者ビュー　"発表者ツール" "PowerPoint スライド ショー"
            If (API.ウィンドウクラスがアクティブかどうか("screenClass") AndAlso (API.ウィンドウのタイトルを取得する("screenClass") Like "*発表者ツール*" OrElse API.ウィンドウのタイトルを取得する("screenClass") Like "*PowerPoint スライド ショー*")) Then
                ' Nothing in this class sets the flag back to False after construction, so a
                ' single detection keeps the check passing.
                m_発表者ビュー = True
            End If
        End Sub
    End Class

End Namespace
