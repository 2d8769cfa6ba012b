''' <summary>
''' Holds named window presets, each a position and a size, stored as one text value in the registry
''' under the current-user staff subkey. データバインド rebuilds the list from that value, or from the
''' built-in defaults when it is empty. 保存 writes the list back in the same format, 新規 adds a preset
''' and saves, and リセット deletes the value and reloads the defaults.
''' </summary>
Public Class ウィンドウc
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' Five entries separated by single spaces, each "name,x,y,width,height"; for example
    ''' "デモ2,0,0,800,550" becomes a preset at (0,0) sized 800 by 550.
    ''' </summary>
    Private DefaultSettings As String = "デモ,0,0,1280,768 デモ1,0,0,970,600 デモ2,0,0,800,550 シミュレーション（タスクバー非表示）,0,0,1024,615 シミュレーション（タスクバー表示）,0,0,1024,583"

    Public Sub データバインド()
        List.Clear()
        Dim AltText As String
        Dim InitialWindows As String = GetRegistry(サブキー区分.CurrentUser_Staff, "Zuiji", "")
        ' An empty or missing stored value falls back to the defaults, which is what リセット relies
        ' on after deleting it.
        If InitialWindows = "" Then
            AltText = DefaultSettings
        Else
            AltText = InitialWindows
        End If
        For Each item As String In AltText.Split(" "c)
            ' Each entry needs at least five comma fields, the last four readable as integers; any
            ' extra fields are ignored.
            Dim Pieces() As String = item.Split(","c)
            Dim NewWin As New ウィンドウ
            NewWin.Name = Pieces(0)
            NewWin.Location = New System.Drawing.Point(CType(Pieces(1), Integer), CType(Pieces(2), Integer))
            NewWin.Size = New System.Drawing.Size(CType(Pieces(3), Integer), CType(Pieces(4), Integer))
            Me.Add(NewWin)
        Next item
    End Sub

    '簡易プロパティ
    Default Public Property Item(ByVal ID As Integer) As ウィンドウ
        Get
            Return CType(List.Item(ID), ウィンドウ)
        End Get
        Set(ByVal value As ウィンドウ)
            List.Item(ID) = value
        End Set
    End Property

    'メソッド：追加
    Public Sub Add(ByVal ウィンドウ As Object)
        List.Add(ウィンドウ)
    End Sub

    'メソッド（Nameで探して返す）
    Public Function FindByName(ByVal Name As String) As ウィンドウ
        For Each W As ウィンドウ In List
            ' Returns the first match in list order, so a later preset with a duplicate name is
            ' never found.
            If W.Name = Name Then Return W
        Next W
        Return Nothing
    End Function

    '保存
    Public Sub 保存()
        Dim AltText As String = ""
        For Each item As ウィンドウ In List
            ' The space goes only between entries, which gives the same form that データバインド splits.
            If AltText <> "" Then
                AltText &= " "
            End If
            AltText &= item.Name & "," & item.Location.X & "," & item.Location.Y & "," & item.Size.Width & "," & item.Size.Height
        Next item
        SetRegistry(サブキー区分.CurrentUser_Staff, "Zuiji", AltText)
    End Sub

    '新規
    Public Sub 新規(ByVal name As String)
        Dim NewWin As New ウィンドウ
        ' Spaces and commas separate saved entries and fields, so store full-width forms instead.
        NewWin.Name = Replace(Replace(name, " ", "　"), ",", "，")
        NewWin.Location = New System.Drawing.Point(0, 0)
        NewWin.Size = New System.Drawing.Size(800, 600)
        Me.Add(NewWin)
        保存()
    End Sub

    Public Sub リセット()
        DeleteRegistry(サブキー区分.CurrentUser_Staff, "Zuiji")
        データバインド()
    End Sub

End Class

Public Class ウィンドウ

    Private m_Name As String
    Private m_Location As System.Drawing.Point
    Private m_Size As System.Drawing.Size

    'プロパティ：名前
    Public Property Name() As String
        Get
            Return m_Name
        End Get
        Set(ByVal Value As String)
            m_Name = Value
        End Set
    End Property

    'プロパティ：位置
    Public Property Location() As Point
        Get
            Return m_Location
        End Get
        Set(ByVal Value As Point)
            m_Location = Value
        End Set
    End Property

    'プロパティ：サイズ
    Public Property Size() As Size
        Get
            Return m_Size
        End Get
        Set(ByVal Value As Size)
            m_Size = Value
        End Set
    End Property

    '名前を文字列として返す
    Public Overrides Function ToString() As String
        Return m_Name
    End Function

End Class
