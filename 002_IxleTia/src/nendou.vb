' Renders a horizontal proficiency bar as a bitmap. The bar is split into A, B and C coloured
' segments by their box counts, can be stacked with one solid clear bar per clear, and can carry a
' text label beside it. Get習熟度バーWithキャンバス is the entry point: it stores the counts, paints a
' background canvas sized by キャンバスサイズ, builds the bar through Get習熟度バー and pastes it inside the
' margin. Each piece is drawn as its own bitmap and joined by the vertical and horizontal join
' helpers, which separate pieces by 間隔 and fill gaps with キャンバスカラー. All settings are read from
' properties at draw time, so they must be set before the call.
Option Explicit On
Option Strict On

Public Class 習熟度バー
    Public Property A As Integer                                                 'A習熟度のボックス数
    Public Property B As Integer                                                 'B習熟度のボックス数
    Public Property C As Integer                                                 'C習熟度のボックス数

    Public Property クリア As Integer = 0                                        'クリア数
    ''' <summary>
    ''' Returns the larger of the stored value and クリア, so the canvas always has room for at least
    ''' the current clear bars; e.g. stored 1 with クリア 3 gives 3.
    ''' </summary>
    Public Property 最大クリア As Integer
        Get
            If m_最大クリア <= クリア Then
                Return クリア
            Else
                Return m_最大クリア
            End If
        End Get
        Set(value As Integer)
            m_最大クリア = value
        End Set
    End Property
    Private m_最大クリア As Integer = 0

    Public Property 配置降順 As Boolean = False

    Public Property 文字列を付ける As Boolean = False                            '文字列をつけるかどうか
    Public Property 文字列 As String = ""                                        '配置文字列
    Public Property 文字列幅 As Integer = 30                                     'レイアウト幅
    Public Property 文字列フォント As System.Drawing.Font _
                                     = New Font("MS UI Gothic", 9)               '文字列フォント
    Public Property 文字列カラー As Color = Color.Black                          '文字列カラー
    Public Property 文字列配置降順 As Boolean = False

    Public Property サイズ As Size                                               'バーブロックのサイズ
    Public Property マージン As Integer = 2                                      '画面周囲に余白をどれだけとるか
    Public Property 間隔 As Integer = 2                                          '各要素を重ねる時の間隔
    Public Property バーに枠を付ける As Boolean = False                          'バーに枠をつける（濃度が薄い画像に対して使用する）
    Public Property キャンバスカラー As Color = Color.White

    Public ReadOnly Property キャンバスサイズ As Size
        Get
            ' Width is the bar plus a margin on each side, widened by the label and its gap when a
            ' label is drawn; e.g. margin 2, bar 100, label 30 and gap 2 give 136.
            Dim キャンバス幅 As Integer = マージン * 2 + サイズ.Width

            If 文字列を付ける Then
                キャンバス幅 += 文字列幅 + 間隔
            End If

            Dim キャンバス高 As Integer

            ' Stacked clear bars need 最大クリア+1 rows with a gap between each; e.g. bar height 10,
            ' margin 2, gap 2 and 最大クリア 2 give 4 + 30 + 4 = 38. Otherwise only one row is
            ' reserved.
            If クリアバーを星で表示する Then
                キャンバス高 = マージン * 2 + サイズ.Height
            Else
                キャンバス高 = マージン * 2 + サイズ.Height * (最大クリア + 1) + 間隔 * 最大クリア 'クリアバーを再現するために行数に応じてキャンバスの大きさを変更する。
            End If

            If キャンバス高 > 256 Then  'キャンバス高さは最大で256, 256を超えたバーはグラフに含まれない。

                Return New Size(キャンバス幅, 256)
            Else
                Return New Size(キャンバス幅, キャンバス高)
            End If
        End Get
    End Property

    ''' <summary>
    ''' The parameterless constructor is private, so every instance must be created with a bar size.
    ''' </summary>
    Private Sub New()

    End Sub

    Public Sub New(ByVal _サイズ As Size)
        サイズ = _サイズ
    End Sub

    ''' <summary>
    ''' Clear bars are built one at a time and folded into a growing stack. Each earlier stack and
    ''' each new piece is disposed once joined, since the join has copied their pixels. With クリア 2,
    ''' bar height 10 and gap 2 the stack is 22 high, and 34 once the proficiency bar is added.
    ''' </summary>
    Private Function Get習熟度バー() As Bitmap
        Dim img As Bitmap = Nothing
        Dim img2 As Bitmap

        'クリア数があり、かつクリアバーを星で表示しない場合、クリアバーを順次重ねる
        If Not クリアバーを星で表示する AndAlso クリア > 0 Then

            For i = 0 To クリア - 1

                If img Is Nothing Then
                    img = クリアバー描画()
                Else
                    img2 = クリアバー描画()
                    Dim _前img As Bitmap = img
                    img = 画像結合_Vertical(_前img, img2)
                    _前img.Dispose()
                    img2.Dispose()
                End If

            Next

            ' 配置降順 puts the proficiency bar above the clear bars; otherwise it goes below them.
            If 配置降順 Then
                img = 画像結合_Vertical(習熟度バー描画(), img)      'クリア数分のバーを重ねて出力
            Else
                img = 画像結合_Vertical(img, 習熟度バー描画())      'クリア数分のバーを重ねて出力
            End If

        Else

            img = 習熟度バー描画()

        End If

        If 文字列を付ける = True Then

            ' 文字列配置降順 places the label to the right of the bar; otherwise it goes to the left.
            If 文字列配置降順 Then

                img = 画像結合_Horizontal(img, 文字列描画())
            Else
                img = 画像結合_Horizontal(文字列描画(), img)

            End If

        End If

        Return img

    End Function

    ''' <summary>
    ''' キャンバスに習熟度バーを載せる。
    ''' </summary>
    Public Function Get習熟度バーWithキャンバス(ByVal _A As Integer,
                                                ByVal _B As Integer,
                                                ByVal _C As Integer) As Bitmap
        ' The drawing methods read A, B and C from the properties, so the counts are stored before
        ' anything is drawn.
        A = _A
        B = _B
        C = _C

        Dim img1 As Bitmap = キャンバス描画()
        Dim img2 As Bitmap = Get習熟度バー()

        ' The canvas sits at the origin and the bar is offset by マージン, leaving a margin in canvas
        ' colour. Both inputs are disposed afterwards because the result holds its own copy.
        Dim _result As Bitmap = 画像重ねる(img1, img2)
        img1.Dispose()
        img2.Dispose()

        Return _result

    End Function

    ''' <summary>
    ''' キャンバスの大きさをサイズに準じて設定する。
    ''' </summary>
    Private Function キャンバス描画() As Bitmap
        ' The property recomputes the size on every read, so it is read once and used for both the
        ' bitmap and the fill.
        Dim キャンバスサイズ As Size = Me.キャンバスサイズ

        Dim _img As New Bitmap(キャンバスサイズ.Width, キャンバスサイズ.Height)
        Dim g = Graphics.FromImage(_img)

        Dim _brCanvas As New SolidBrush(キャンバスカラー)
        g.FillRectangle(_brCanvas, 0, 0, キャンバスサイズ.Width, キャンバスサイズ.Height)
        _brCanvas.Dispose()
        g.Dispose()

        Return _img
    End Function
    ''' <summary>
    '''　AからCまでの情報を記述したバーを習熟度バーを表示するビットマップ
    ''' </summary>
    Private Function 習熟度バー描画() As Bitmap
        Dim _Amx, _Bmx, _Cmx, _x, _y As Integer
        Dim _img As New Bitmap(サイズ.Width, サイズ.Height)

        ' With all counts zero, _Amx and _Bmx stay 0 and the whole bar falls to the C colour,
        ' which also avoids dividing by zero.
        If A + B + C = 0 Then
            _Cmx = サイズ.Width
        Else
            ' Math.Round rounds halves to the even number, and C takes the remainder so the three
            ' widths fill the bar; e.g. width 10 with A=1, B=3, C=0 gives 2.5→2 and 7.5→8, leaving
            ' C 0.
            _Amx = CInt(Math.Round(サイズ.Width * (A / (A + B + C))))          'Aの割合を求める
            _Bmx = CInt(Math.Round(サイズ.Width * (B / (A + B + C))))          'Bの割合を求める
            _Cmx = サイズ.Width - _Amx - _Bmx                                   'Cの割合を求める
        End If

        For _x = 0 To _img.Width - 1
            ' When framing is on, edge pixels are set to black before any segment colour is
            ' considered.
            For _y = 0 To _img.Height - 1

                'バーの枠線を黒で描画
                If バーに枠を付ける AndAlso (_x = 0 OrElse _x = _img.Width - 1 OrElse _y = 0 OrElse _y = _img.Height - 1) Then

                    _img.SetPixel(_x, _y, Color.Black)

                    '横軸を書き込み済み箇所（Aまで）に達した場合、Aに対応した色に変化
                ElseIf _x >= 0 And _x < _Amx Then

                    _img.SetPixel(_x, _y, MasterLevelA_BackColor)

                    '横軸を書き込み済み箇所（Bまで）に達した場合、Bに対応した色に変化
                ElseIf _x >= _Amx And _x < _Amx + _Bmx Then

                    _img.SetPixel(_x, _y, MasterLevelB_BackColor)

                Else                                                            '横軸を書き込み済み箇所（残り全てをCにする）に達した場合、Cに対応した色に変化

                    _img.SetPixel(_x, _y, MasterLevelC_BackColor)

                End If

            Next
        Next

        Return _img
    End Function
    ''' <summary>
    ''' クリア数を表すバー
    ''' </summary>
    Private Function クリアバー描画() As Bitmap
        Dim _Amx, _Bmx, _Cmx, _x, _y As Integer
        Dim _img As New Bitmap(サイズ.Width, サイズ.Height)

        ' _Amx is the full width, so every non-border pixel satisfies _x <= _Amx and the clear bar
        ' comes out as a solid A-colour bar; the B and C branches are not reached.
        _Amx = サイズ.Width : _Bmx = 0 : _Cmx = 0

        For _x = 0 To _img.Width - 1
            For _y = 0 To _img.Height - 1

                '枠線を黒で描画
                If バーに枠を付ける AndAlso (_x = 0 OrElse _x = _img.Width - 1 OrElse _y = 0 OrElse _y = _img.Height - 1) Then

                    _img.SetPixel(_x, _y, Color.Black)

                    '横軸を書き込み済み箇所（Aまで）に達した場合、Aに対応した色に変化
                ElseIf _x >= 0 And _x <= _Amx Then

                    _img.SetPixel(_x, _y, MasterLevelA_BackColor)

                    '横軸を書き込み済み箇所（Bまで）に達した場合、Bに対応した色に変化
                ElseIf _x > _Amx And _x <= _Amx + _Bmx Then

                    _img.SetPixel(_x, _y, MasterLevelB_BackColor)

                Else                                                            '横軸を書き込み済み箇所（残り全てをCにする）に達した場合、Cに対応した色に変化

                    _img.SetPixel(_x, _y, MasterLevelC_BackColor)

                End If

            Next
        Next

        Return _img

    End Function
    Private Function 画像結合_Vertical(ByVal a As Bitmap,
                                       ByVal b As Bitmap) As Bitmap
        Dim _kan間隔 As Integer = 間隔

        ' Width is that of the wider input, and height adds a 間隔 gap between the two. Clear fills
        ' that gap and any width difference with キャンバスカラー.
        Dim dstimg As New Bitmap(Math.Max(a.Width, b.Width), a.Height + b.Height + 間隔, Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(dstimg)

        Dim srcimg As Bitmap

        g.Clear(キャンバスカラー)

        srcimg = a
        g.DrawImage(srcimg, 0, 0, srcimg.Width, srcimg.Height)

        srcimg = b
        g.DrawImage(srcimg, 0, a.Height + 間隔, srcimg.Width, srcimg.Height)
        g.Dispose()

        Return dstimg
    End Function

    Private Function 画像結合_Horizontal(ByVal a As Bitmap,
                                       ByVal b As Bitmap) As Bitmap
        ' Joins side by side: b starts after a's width plus 間隔, the height is the taller input's,
        ' and leftover area keeps キャンバスカラー.
        Dim dstimg As New Bitmap(a.Width + b.Width + 間隔, Math.Max(a.Height, b.Height), Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(dstimg)

        Dim srcimg As Bitmap

        g.Clear(キャンバスカラー)

        srcimg = CType(a, Bitmap)
        g.DrawImage(srcimg, 0, 0, srcimg.Width, srcimg.Height)

        srcimg = CType(b, Bitmap)
        g.DrawImage(srcimg, a.Width + 間隔, 0, srcimg.Width, srcimg.Height)
        g.Dispose()

        Return dstimg
    End Function
    ''' <summary>
    ''' 画像を重ねる際の処理をする。
    ''' </summary>
    Private Function 画像重ねる(ByVal a As Bitmap,
                                ByVal b As Bitmap) As Bitmap
        Dim _kan間隔 As Integer = 間隔

        ' The result takes the larger of each dimension of the two inputs.
        Dim dstimg As New Bitmap(Math.Max(a.Width, b.Width), Math.Max(a.Height, b.Height), Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(dstimg)

        Dim srcimg As Bitmap

        g.Clear(キャンバスカラー) 'キャンバスカラー（デフォルトは白）でグラフを塗り潰す。

        srcimg = CType(a, Bitmap)
        g.DrawImage(srcimg, 0, 0, srcimg.Width, srcimg.Height)

        srcimg = CType(b, Bitmap)
        g.DrawImage(srcimg, マージン, マージン, srcimg.Width, srcimg.Height)
        g.Dispose()

        Return dstimg
    End Function
    ''' <summary>
    ''' 習熟度バーの文字列を描画する。
    ''' </summary>
    Private Function 文字列描画() As Bitmap
        ' The label bitmap matches the bar height and is 文字列幅 wide. Text is drawn from the
        ' top-left corner, and any part beyond the bitmap bounds is cut off.
        Dim _img As New Bitmap(文字列幅, サイズ.Height)
        Dim g As Graphics = Graphics.FromImage(_img)
        g.Clear(キャンバスカラー)

        Dim font As Font = 文字列フォント
        TextRenderer.DrawText(g, 文字列, font, New Point(0, 0), 文字列カラー)

        g.Dispose()

        Return _img
    End Function

End Class
