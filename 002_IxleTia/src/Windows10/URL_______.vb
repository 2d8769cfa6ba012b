' Walks through a four-slide sequence in which the user clicks a keyword area, types a URL into a
' text box, then clicks the keyword area again. Both mouse presses and text changes move the
' current slide. A click on slide 0 reveals the text box, matching text on slide 1 moves to slide
' 2, and a click on slide 2 reaches slide 3 and sets the completion flag that 判定 reports.
Namespace Windows10
Public Class URLでページを開く
    Inherits Simulation基準

    Private m_URLでページを開く As Boolean

    ''' <summary>
    ''' Toggled on every MouseDown, so only alternate presses reach the slide logic: the first press
    ''' is handled, the second dropped, the third handled; the base handler still runs for each
    ''' press.
    ''' </summary>
    Private flag As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows10.URLでページを開く"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(4)
        ステージ.スライドc.Item(0).エリアc.Add("キーワード")
        ステージ.スライドc.Item(2).エリアc.Add("キーワード")

        m_URLでページを開く = False

        ステージ.スライドc.SetCurrentスライド(0) 'はじめのスライドを表示
    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    Public Overrides Function 判定(Argments As String) As String
        If m_URLでページを開く = False Then
            Return "URLでページを開く"
        Else
            Return ""
        End If
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        If flag Then
            flag = False
            Exit Sub
        End If
        flag = True

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "キーワード"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        txtアプリ名.Visible = True
                        txtアプリ名.Focus()

                    Case Else
                        Exit Sub

                End Select
            ' Slide 1 advances only through the text box, so clicks here are ignored.
            Case 1

            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "キーワード"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        m_URLでページを開く = True

                    Case Else
                        Exit Sub
                End Select
            Case 3
        End Select
    End Sub

    Private Sub txtアプリ名_TextChanged(sender As Object, e As EventArgs) Handles txtアプリ名.TextChanged

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1
                ' The pattern contains none of Like's wildcard characters, so in effect the whole
                ' text must equal it; partial input leaves slide 1 showing.
                If txtアプリ名.Text Like "http://msn.com" Then
                    ステージ.スライドc.SetCurrentスライド(2)
                    ステージ.Show()
                    txtアプリ名.Visible = False
                End If
            Case Else

        End Select

    End Sub
End Class
End Namespace
