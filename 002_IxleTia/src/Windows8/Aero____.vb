' Simulates the shake gesture with three small windows that Setup opens side by side. Each
' window's horizontal moves are tracked: the Load handler records its starting X, and the Move
' handler compares each new X with the stored one to set that window's direction property. The
' property setters count direction reversals per window, and on the third one 最小化 minimizes the
' other two windows and raises that window's flag. 判定 then reports success only from the second
' window's flag.
Namespace Windows8
Public Class Aeroシェイク
    Inherits Simulation基準
    ''' <summary>
    ''' WithEvents lets the shared Load and Move handlers below attach to all three windows; the
    ''' windows are created in Setup, not in 初期設定.
    ''' </summary>
    Private WithEvents frm1 As Form
    Private WithEvents frm2 As Form
    Private WithEvents frm3 As Form
    ''' <summary>
    ''' Raised by 最小化 when that window's shake is recognized and never cleared here; only the second
    ''' flag is read by 判定.
    ''' </summary>
    Private m_Aeroシェイク1 As Boolean
    Private m_Aeroシェイク2 As Boolean
    Private m_Aeroシェイク3 As Boolean
    ''' <summary>
    ''' Last horizontal direction of each window; until first set it holds 右へ, the enum's zero
    ''' value.
    ''' </summary>
    Private m_Status1 As Status区分
    Private m_Status2 As Status区分
    Private m_Status3 As Status区分
    ''' <summary>
    ''' Last known X of each window, seeded by the Load handler and updated on every move.
    ''' </summary>
    Private x1 As Integer
    Private x2 As Integer
    Private x3 As Integer
    ''' <summary>
    ''' Number of direction reversals seen so far per window; it is reset only when it reaches 3, so
    ''' pauses between drags do not clear it.
    ''' </summary>
    Private n1 As Integer
    Private n2 As Integer
    Private n3 As Integer
    Private Enum Status区分
        右へ
        左へ
    End Enum
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.Aeroシェイク"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'Command()無しに正解表示が通過してくる
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.SetCurrentスライド(0)
        m_Aeroシェイク1 = False
        m_Aeroシェイク2 = False
        m_Aeroシェイク3 = False

    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        ' All three windows share this size, and their positions are derived from it.
        Dim width As Integer = 300
        Dim height As Integer = 200

        frm1 = New Form
        frm1.Icon = Dalrorio.DalrorioIcon
        frm1.Width = width
        frm1.Height = height
        frm1.Text = "ウィンドウ1"
        frm1.Location = New Point(0, 0)
        frm1.WindowState = FormWindowState.Normal
        frm1.StartPosition = FormStartPosition.Manual
        ' Making the simulation form the owner keeps the three windows tied to it, so they stay
        ' above it.
        frm1.Owner = Me
        frm1.Show()

        frm2 = New Form
        frm2.Icon = Dalrorio.DalrorioIcon
        frm2.Width = width
        frm2.Height = height
        frm2.Text = "ウィンドウ2"
        ' Lands at (300, 200), just right of and below the first window.
        frm2.Location = New Point(width, height)
        frm2.WindowState = FormWindowState.Normal
        frm2.StartPosition = FormStartPosition.Manual
        frm2.Owner = Me
        frm2.Show()

        frm3 = New Form
        frm3.Icon = Dalrorio.DalrorioIcon
        frm3.Width = width
        frm3.Height = height
        frm3.Text = "ウィンドウ3"
        ' Lands at (600, 0), so the three windows form a staggered row.
        frm3.Location = New Point(width * 2, 0)
        frm3.WindowState = FormWindowState.Normal
        frm3.StartPosition = FormStartPosition.Manual
        frm3.Owner = Me
        frm3.Show()
        'Siml叩きいらない！！
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Only a shake of the second window counts; shaking the first or third still minimizes the
        ' others but does not change this result.
        Dim Simulation判定 As Boolean = m_Aeroシェイク2
        'Commandを叩け！
        If Simulation判定 = True Then Return ""
        Return "Aeroシェイク"
    End Function

    Private Property Status1() As Status区分
        Set(ByVal value As Status区分)
            ' Only a change of direction counts. Because the status starts as 右へ, a first drag to
            ' the right adds nothing; left, right, left then gives n1 = 1, 2, 3 and triggers 最小化.
            If value <> m_Status1 Then
                n1 += 1
                If n1 = 3 Then
                    'Aeroシェイクが認識されたら最小化
                    最小化(1)
                    ' Resetting lets three more reversals trigger the minimize again.
                    n1 = 0
                End If
            End If

            m_Status1 = value
        End Set
        Get
            Return m_Status1
        End Get
    End Property
    Private Property Status2() As Status区分
        Set(ByVal value As Status区分)
            If value <> m_Status2 Then
                n2 += 1
                If n2 = 3 Then
                    'Aeroシェイクが認識されたら最小化
                    最小化(2)
                    n2 = 0
                End If
            End If

            m_Status2 = value
        End Set
        Get
            Return m_Status2
        End Get
    End Property
    Private Property Status3() As Status区分
        Set(ByVal value As Status区分)
            If value <> m_Status3 Then
                n3 += 1
                If n3 = 3 Then
                    'Aeroシェイクが認識されたら最小化
                    最小化(3)
                    n3 = 0
                End If
            End If

            m_Status3 = value
        End Set
        Get
            Return m_Status3
        End Get
    End Property
    ''' <summary>
    ''' Minimizes every window except the one that was shaken, and marks that window as shaken.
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

#Region "View Events"
    Private Sub frm2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm1.Load, frm2.Load, frm3.Load
        ' The window title tells the handler which window raised the event, so the titles set in
        ' Setup must match these cases.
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
    ''' A move to a larger X means right and a smaller X means left; the stored X is updated
    ''' afterwards so the next move compares with this one.
    ''' </summary>
    Private Sub frm2_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm1.Move, frm2.Move, frm3.Move
        Select Case sender.text
            Case "ウィンドウ1"
                ' A move with no change in X, such as a purely vertical drag, leaves the direction
                ' as it was.
                If x1 < frm1.Location.X Then
                    Status1 = Status区分.右へ
                ElseIf x1 > frm1.Location.X Then
                    Status1 = Status区分.左へ
                End If
                x1 = frm1.Location.X
            Case "ウィンドウ2"
                ' Minimizing the second window moves it, so its direction is not updated while it
                ' is minimized.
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
#End Region

End Class
End Namespace
