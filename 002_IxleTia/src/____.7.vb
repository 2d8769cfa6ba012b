''' <summary>
''' Represents one numbered slide: its ID, a bitmap loaded lazily from disk, and the areas used for
''' hit testing. On first load, the bitmap's file name is built from Dalrorio's current problem and
''' subject as subject.problem.slide.bmp; for example, subject 5, problem 12 and slide 0 give
''' 5.12.0.bmp under the cloud or local simulation folder. Once loaded, the bitmap is cached, so
''' later changes to the current problem do not affect it.
''' </summary>
Public Class スライド
    Private m_スライドID As Integer
    Private m_エリアc As エリアc
    Private Sub New()

    End Sub
    Public Sub New(ByVal スライドID As Integer)
        m_スライドID = スライドID
    End Sub
    Public ReadOnly Property スライドID() As Integer
        Get
            Return m_スライドID
        End Get
    End Property

    Private m_イメージ As Bitmap
    Public ReadOnly Property イメージ() As Bitmap
        Get
            Try
                '↓スライドにおいて、イメージが存在しない場合は、すでに作成済みのものを使用する（シミュレーターと比較するため）
                If m_イメージ Is Nothing Then
                    ' Dir returns an empty string when the file is missing. The field then stays
                    ' Nothing, and the next read tries again.
                    If Dir(イメージのパス) <> "" Then
                        ' Read through File (GDI+ itself takes no backslash path under Mono).
                        m_イメージ = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(イメージのパス)))
                    End If
                End If
                Return m_イメージ
                '↑

            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    Public ReadOnly Property イメージのファイル名() As String
        Get
            ' A related problem takes precedence over the custom-subject and CAL branch.
            If Dalrorio.問題c.現在の問題.関連問題かどうか Then
                Return Dalrorio.問題c.現在の問題.関連先の科目ID & "." & Dalrorio.問題c.現在の問題.関連先の問題ID & "." & スライドID & ".bmp"
            End If
            If Dalrorio.科目マスター.カスタム科目 OrElse Dalrorio.科目マスター.CAL Then
                Return Dalrorio.問題c.現在の問題.参照元の科目ID & "." & Dalrorio.問題c.現在の問題.参照元の問題ID & "." & スライドID & ".bmp"
            Else
                Return Dalrorio.科目.科目ID & "." & Dalrorio.問題c.現在の問題.問題ID & "." & スライドID & ".bmp"
            End If
        End Get
    End Property

    Public ReadOnly Property イメージのパス() As String
        Get
            If Dalrorio.科目.クラウド Then
                Return GetPath(DalrorioPath.SimulationCloud, "") & "\" & イメージのファイル名
            Else
                Return GetPath(DalrorioPath.Simulation, "") & "\" & イメージのファイル名
            End If
        End Get
    End Property

    Public Property エリアc() As エリアc
        Get
            If m_エリアc Is Nothing Then
                m_エリアc = New エリアc()
            End If
            Return m_エリアc
        End Get
        Set(value As エリアc)
            m_エリアc = value
        End Set
    End Property

    ''' <summary>
    ''' Areas are checked in collection order and the first hit wins. A miss returns a new default
    ''' エリア, never Nothing.
    ''' </summary>
    Public Function エリア判定(ByVal X As Integer, ByVal Y As Integer) As エリア
        For Each エリア As エリア In m_エリアc
            If エリア.エリア判定(X, Y) Then
                Return エリア
            End If
        Next
        Return New エリア
    End Function

End Class
