''' <summary>
''' Reformats a text box's serial number as the user types by stripping "-" and "―", inserting "-"
''' after every five characters and uppercasing. Format compares the length with the text saved on
''' its previous call to tell a one-character insertion from other edits, then moves the caret past
''' an added hyphen or back over a removed one.
''' </summary>
Public Class SerialNOFormatter

    ''変更された文字列を比較するために保持する
    Private BeforeChangedText As String = ""

    ''テキスト欄に入力していく際に文字間に「-」を入れる間隔
    Private Shared TextUnit As Integer = 5


    ''' <summary>
    ''' フォーマットする
    ''' （BeforeChangeTextにはテキストの変更処理の前に行われた入力結果を保持する）
    ''' </summary>
    ''' <param name="TextBox">対象となるテキストボックス</param>
    ''' <remarks></remarks>
    Public Sub Format(ByRef TextBox As TextBox)

        'フォーマットする前の文字列
        Dim BeforeText As String = TextBox.Text

        '現在カーソルのある位置
        Dim CaretStartPoint As Integer = TextBox.SelectionStart

        'フォーマット処理
        If TextBox.Text.Length - BeforeChangedText.Length = 1 Then
            ' A result of 1 means formatting added a hyphen, so the caret skips over it.
            If FormatWithZougen(BeforeText) = 1 Then CaretStartPoint += 1
        Else
            If FormatWithZougen(BeforeText) = -1 Then
                If CaretStartPoint > 0 Then CaretStartPoint -= 1
            End If
        End If
        TextBox.Text = BeforeText
        TextBox.Select(CaretStartPoint, 0)
        BeforeChangedText = BeforeText

    End Sub

    ''' <summary>
    ''' 文字列の増減量を返す
    ''' </summary>
    ''' <param name="BeforeText">変更前の文字列</param>
    ''' <returns>文字列の変更量</returns>
    ''' <remarks></remarks>
    Private Shared Function FormatWithZougen(ByRef BeforeText As String) As Integer
        Dim AfterText As String = FromatText(BeforeText)
        FormatWithZougen = AfterText.Length - BeforeText.Length
        ' ByRef hands the formatted text back to Format.
        BeforeText = AfterText
    End Function

    ''' <summary>
    ''' フォーマットする
    ''' </summary>
    ''' <param name="Text">フォーマットする文字列</param>
    ''' <returns>フォーマット後の文字列</returns>
    ''' <remarks></remarks>
    Public Shared Function FromatText(ByVal Text As String) As String
        Dim Text1 As String = CommonCode.指定した文字を除去(Text, New String() {"-", "―"})
        Dim FormatedText As String = ""
        ' Index 0 only starts the loop, and each later i copies Text1(i - 1), with "-" placed
        ' before i = 6, 11 and so on, so "abcdefg" becomes "ABCDE-FG".
        For i As Integer = 0 To Text1.Length
            If i = 0 Then
                FormatedText = ""
            Else
                If i <> 1 AndAlso i Mod TextUnit = 1 Then
                    FormatedText &= "-"
                End If
                FormatedText &= Text1(i - 1)
            End If
        Next

        Return UCase(FormatedText)
    End Function

End Class
