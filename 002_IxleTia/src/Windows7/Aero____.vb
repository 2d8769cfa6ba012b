' Simulates a window-shake exercise with three plain windows that the learner drags on screen.
' Setup opens the windows; the shared Load handler records each window's starting X, and the
' shared Move handler compares each new X with the last one to set that window's direction
' property. Each direction setter counts changes of direction, and on the third it calls 最小化,
' which minimizes the other two windows and raises the shaken window's flag. 判定 returns an empty
' string once window 2's flag is set, and the step name until then.
Namespace Windows7
Public Class Aeroシェイク
    Inherits Simulation基準

    Private WithEvents frm1 As Form
    Private WithEvents frm2 As Form
    Private WithEvents frm3 As Form

    Private m_Aeroシェイク1 As Boolean
    Private m_Aeroシェイク2 As Boolean
    Private m_Aeroシェイク3 As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.Aeroシェイク"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))

        Me.ステージ.スライドc.SetCurrentスライド(0)

        Me.m_Aeroシェイク1 = False
        Me.m_Aeroシェイク2 = False
        Me.m_Aeroシェイク3 = False
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub
    Overrides Sub Setup(ByVal Argments As String)
        ' The three windows share one size and sit at (0,0), (300,200) and (600,0), so no two of
        ' them overlap horizontally at the start.
        Dim w As Integer = 300
        Dim h As Integer = 200

        frm1 = New Form
        frm1.Icon = Dalrorio.DalrorioIcon
        frm1.Width = w
        frm1.Height = h
        frm1.Text = "ウィンドウ1"
        frm1.Location = New Point(0, 0)
        frm1.WindowState = FormWindowState.Normal
        frm1.StartPosition = FormStartPosition.Manual
        ' Each window is owned by the simulation form, so it stays in front of that form and
        ' closes with it.
        frm1.Owner = Me
        frm1.Show()

        frm2 = New Form
        frm2.Icon = Dalrorio.DalrorioIcon
        frm2.Width = w
        frm2.Height = h
        frm2.Text = "ウィンドウ2"
        frm2.Location = New Point(w, h)
        frm2.WindowState = FormWindowState.Normal
        frm2.StartPosition = FormStartPosition.Manual
        frm2.Owner = Me
        frm2.Show()

        frm3 = New Form
        frm3.Icon = Dalrorio.DalrorioIcon
        frm3.Width = w
        frm3.Height = h
        frm3.Text = "ウィンドウ3"
        frm3.Location = New Point(w * 2, 0)
        frm3.WindowState = FormWindowState.Normal
        frm3.StartPosition = FormStartPosition.Manual
        frm3.Owner = Me
        frm3.Show()
    End Sub
    Overrides Function 判定(ByVal Argments As String) As String

        ' Only window 2's flag counts here; shaking window 1 or 3 still minimizes the other two
        ' but leaves this returning the step name.
        If Me.m_Aeroシェイク2 = True Then
            Return ""
        End If

        Return "Aeroシェイク"
    End Function


    Private Enum Status区分
        右へ
        左へ
    End Enum

    ''' <summary>
    ''' Last direction per window; all three start at 右へ, the enum's first value, so a first move to
    ''' the right is not a change.
    ''' </summary>
    Private m_Status1 As Status区分
    Private m_Status2 As Status区分
    Private m_Status3 As Status区分

    ''' <summary>
    ''' Last seen X of each window, set on Load and after every handled move; the next move is
    ''' judged against it.
    ''' </summary>
    Private x1 As Integer
    Private x2 As Integer
    Private x3 As Integer

    ''' <summary>
    ''' Direction-change counters, one per window, each put back to 0 when it reaches 3.
    ''' </summary>
    Private n1 As Integer
    Private n2 As Integer
    Private n3 As Integer

    Private Property Status1 As Status区分
        Get
            Return m_Status1
        End Get
        Set(value As Status区分)
            ' Only a change counts, and with no time limit. The start value is 右へ, so moves right,
            ' left, right, left trigger on the fourth move, the third change. A move with no X
            ' change leaves the direction as it was.
            If value <> m_Status1 Then
                n1 += 1
                If n1 = 3 Then
                    最小化(1)
                    ' Because of the reset, a further shake of the same window needs three new
                    ' changes before the others are minimized again.
                    n1 = 0
                End If
            End If
            m_Status1 = value
        End Set
    End Property
    Private Property Status2 As Status区分
        Get
            Return m_Status2
        End Get
        Set(value As Status区分)
            If value <> m_Status2 Then
                n2 += 1
                If n2 = 3 Then
                    最小化(2)
                    n2 = 0
                End If
            End If
            m_Status2 = value
        End Set
    End Property
    Private Property Status3 As Status区分
        Get
            Return m_Status3
        End Get
        Set(value As Status区分)
            If value <> m_Status3 Then
                n3 += 1
                If n3 = 3 Then
                    最小化(3)
                    n3 = 0
                End If
            End If
            m_Status3 = value
        End Set
    End Property

    ''' <summary>
    ''' Minimizes the two windows other than the numbered one and marks the numbered window as
    ''' shaken; a number outside 1 to 3 does nothing.
    ''' </summary>
    Private Sub 最小化(ByVal フォームNO As Integer)
        Select Case フォームNO
            Case 1
                frm2.WindowState = FormWindowState.Minimized
                frm3.WindowState = FormWindowState.Minimized
                m_Aeroシェイク1 = True
            Case 2
                frm1.WindowState = FormWindowState.Minimized
                frm3.WindowState = FormWindowState.Minimized
                m_Aeroシェイク2 = True
            Case 3
                frm1.WindowState = FormWindowState.Minimized
                frm2.WindowState = FormWindowState.Minimized
                m_Aeroシェイク3 = True
        End Select
    End Sub

    ''' <summary>
    ''' Dispatches on the window title set in Setup, so a title changed there without changing these
    ''' cases stops that window's X from being recorded.
    ''' </summary>
    Private Sub frm2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm1.Load, frm2.Load, frm3.Load
        Select Case sender.text
            Case "ウィンドウ1"
                x1 = frm1.Location.X
            Case "ウィンドウ2"
                x2 = frm2.Location.X
            Case "ウィンドウ3"
                x3 = frm3.Location.X
        End Select
    End Sub

    ''' <summary>
    ''' Example for window 1 from X=0: dragging to 40 sets 右へ with no change, back to 10 sets 左へ
    ''' (change 1), to 60 sets 右へ (change 2), and to 20 sets 左へ (change 3), which minimizes windows
    ''' 2 and 3.
    ''' </summary>
    Private Sub frm2_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm1.Move, frm2.Move, frm3.Move
        Select Case sender.text
            Case "ウィンドウ1"
                If x1 < frm1.Location.X Then
                    Status1 = Status区分.右へ
                ElseIf x1 > frm1.Location.X Then
                    Status1 = Status区分.左へ
                End If
                x1 = frm1.Location.X
            Case "ウィンドウ2"
                ' A Move raised while window 2 is minimized is ignored and its stored X is kept,
                ' so the minimized position never feeds a direction change.
                If frm2.WindowState = FormWindowState.Minimized Then
                    Exit Select
                End If
                If x2 < frm2.Location.X Then
                    Status2 = Status区分.右へ
                ElseIf x2 > frm2.Location.X Then
                    Status2 = Status区分.左へ
                End If
                x2 = frm2.Location.X
            Case "ウィンドウ3"
                If x3 < frm3.Location.X Then
                    Status3 = Status区分.右へ
                ElseIf x3 > frm3.Location.X Then
                    Status3 = Status区分.左へ
                End If
                x3 = frm3.Location.X
        End Select
    End Sub

End Class
End Namespace
