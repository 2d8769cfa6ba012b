' Defines a rectangular hit area that uses a Control only for its Name, Location and Size. エリア判定
' scales those by App倍率, tests the point with inclusive edges, and then rejects it if it also
' falls inside any listed exclusion area. State 無効 or the exclusion flag turns the test off, while
' the other three states all allow hits.
Imports System.Windows.Forms.Control
Public Class エリア
    Inherits Control
    Private m_State As エリアState

    Public Enum エリアState
        有効
        無効
        オン
        オフ
    End Enum

    Public Property エリア判定対象外エリア As エリア()

    Public Property エリア判定対象外 As Boolean

    Public Sub New()

    End Sub

    ''' <summary>
    ''' New areas default to オフ, which still hits. The parameterless constructor leaves the first
    ''' enum value, 有効.
    ''' </summary>
    Public Sub New(ByVal Name As String, Optional ByVal エリアState As エリアState = エリアState.オフ)
        Me.Name = Name
        m_State = エリアState
    End Sub

    Public Sub エリア設定(ByVal X As Integer, ByVal Y As Integer, ByVal Width As Integer, ByVal Height As Integer)
        Me.Size = New System.Drawing.Size(Width, Height)
        Me.Location = New System.Drawing.Point(X, Y)
    End Sub

    Public Function エリア判定(ByVal X As Integer, ByVal Y As Integer) As Boolean
        If m_State = エリアState.無効 Then Return False
        If エリア判定対象外 Then Return False

        Dim L As Integer = Me.Location.X * App倍率
        Dim R As Integer
        Dim U As Integer = Me.Location.Y * App倍率
        Dim D As Integer

        ' Example: Location (10, 20), Size 30×40 and App倍率 2 give L 20, R 80, U 40 and D 120, so
        ' the point (80, 120) still hits.
        R = L + Me.Size.Width * App倍率
        D = U + Me.Size.Height * App倍率

        If L <= X And R >= X And U <= Y And D >= Y Then
            If エリア判定対象外エリア IsNot Nothing AndAlso 0 < エリア判定対象外エリア.Length Then
                For Each 判定対象外エリア As エリア In エリア判定対象外エリア
                    Dim 判定対象外位置 As New Point(判定対象外エリア.Location.X, 判定対象外エリア.Location.Y)
                    Dim 判定対象外サイズ As New Size(判定対象外エリア.Size.Width, 判定対象外エリア.Size.Height)
                    Dim 判定対象外L As Double = 判定対象外位置.X * App倍率
                    Dim 判定対象外R As Double
                    Dim 判定対象外U As Double = 判定対象外位置.Y * App倍率
                    Dim 判定対象外D As Double

                    判定対象外R = 判定対象外L + 判定対象外サイズ.Width * App倍率
                    判定対象外D = 判定対象外U + 判定対象外サイズ.Height * App倍率
                    ' Exclusion areas are tested only by their scaled rectangle; their own State
                    ' and exclusion flag are ignored.
                    If 判定対象外L <= X And 判定対象外R >= X And 判定対象外U <= Y And 判定対象外D >= Y Then
                        Return False
                    End If
                Next
            End If
            Return True
        End If
        Return False
    End Function

    Public Property State As エリアState
        Get
            Return m_State
        End Get
        Set(value As エリアState)
            m_State = value

        End Set
    End Property
End Class
