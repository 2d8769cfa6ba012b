''' <summary>
''' Pairs a PictureBox with a slide collection and shows the current slide's image in it. スライドc
''' holds the slides and tracks the current one, and choosing a slide also moves Dalrorio's current
''' problem to the same slide ID. Show reads the field directly, so the スライドc property must have
''' been read or set and a current slide chosen first. Otherwise the exception is swallowed and the
''' box keeps its old image.
''' </summary>
Public Class ステージ
    Private m_スライドc As スライドc

    Private m_MainPicutreBox As PictureBox

    Private Sub New()

    End Sub
    Public Sub New(ByVal MainPicutreBox As PictureBox)
        m_MainPicutreBox = MainPicutreBox
    End Sub

#Region "プロパティ"
    Public Property MainPctureBox() As PictureBox
        Get
            Return m_MainPicutreBox
        End Get
        Set(ByVal value As PictureBox)
            m_MainPicutreBox = value
        End Set
    End Property
    Public Property スライドc() As スライドc
        Get
            If m_スライドc Is Nothing Then m_スライドc = New スライドc(Me)
            Return m_スライドc
        End Get
        Set(ByVal value As スライドc)
            m_スライドc = value
        End Set
    End Property
#End Region


    Public Sub Show()
        Try
            If m_スライドc.Currentスライド.イメージ IsNot Nothing Then
                m_MainPicutreBox.Image = m_スライドc.Currentスライド.イメージ
                ' Scaling runs only when an image exists; a missing bitmap leaves the box
                ' untouched.
                Simulation基準.倍率に合わせる(m_MainPicutreBox)

            End If
        Catch ex As Exception

        End Try




    End Sub

#Region "メソッド"
#End Region

End Class
Public Class スライドc
    Inherits CollectionBase


    Private m_ステージ As ステージ

    Private Sub New()

    End Sub
    Public Sub New(ByVal ステージ As ステージ)
        m_ステージ = ステージ
    End Sub


#Region "プロパティ"
    Public Sub SetCurrentスライド(ByVal スライドID As Integer)
        ' An unknown ID leaves the current slide as Nothing, yet the problem's slide is still set
        ' to that ID.
        m_Currentスライド = FindByスライドID(スライドID)
        Dalrorio.問題c.現在の問題.問題スライドc.SetCurrent問題スライド(スライドID)
    End Sub

    Private m_Currentスライド As スライド
    Public ReadOnly Property Currentスライド() As スライド
        Get
            Return m_Currentスライド
        End Get
    End Property
#End Region

#Region "メソッド"
    Public Sub Add(ByVal スライド As スライド)
        List.Add(スライド)
    End Sub
    Public Sub Add(ByVal スライド数 As Integer)
        ' Creates slides numbered from zero: Add(3) appends slides with IDs 0, 1 and 2 after any
        ' existing ones.
        For Index As Integer = 0 To (スライド数 - 1)
            List.Add(New スライド(Index))
        Next
    End Sub

    Public Sub Remove(ByVal Index As Integer)
        If (Index > Count - 1) Or (Index < 0) Then
            Throw New ArgumentException("不適正なIndexです")
        End If
        List.RemoveAt(Index)
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As スライド
        Get
            If (Index > Count - 1) Or (Index < 0) Then
                Throw New ArgumentException("スライドの不適正なIndexです：" & Index)
            End If
            Return List(Index)
        End Get
    End Property

    Public Function FindByスライドID(ByVal スライドID As Integer) As スライド
        ' Returns the first slide with the ID, so any later duplicate is never found here.
        For Each M As スライド In List
            If M.スライドID = スライドID Then
                Return M
            End If
        Next
        Return Nothing
    End Function
#End Region

End Class
