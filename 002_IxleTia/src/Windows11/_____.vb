' Logs every change to txt単語の登録 with its time. 判定 then checks that the last logged text equals the
' expected word. It also checks that the final changes leading up to it came in close succession.
' When the gaps are too large or the log is too short, it reports that the word was not converted
' in one go.
Namespace Windows11
Public Class 単語の登録
    Inherits Simulation基準
#Region "TextChangedObject"
    ''' <summary>
    ''' One logged text change: the time it was recorded and the box's text at that moment.
    ''' </summary>
    Private Class TextChangedObject
        Public Property TextChengedTime As Date
        Public Property Text As String

        ''' <summary>
        ''' Formats the entry as the time, then the milliseconds, then a tab, then the text.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return TextChengedTime.ToString & " " & TextChengedTime.Millisecond & vbTab & Text
        End Function
    End Class
#End Region

    ''' <summary>
    ''' Largest allowed gap, in milliseconds, between two consecutive logged changes.
    ''' </summary>
    Const interval As Double = 50

    ''' <summary>
    ''' Grows by one entry per TextChanged event; nothing here clears it.
    ''' </summary>
    Private TextChangedObjects As New List(Of TextChangedObject)()


    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows11.単語の登録"
        m_ArgmentsPattern判定 = "ByVal 単語 As String"
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))

        '初期スライド設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub


    Public Overrides Function 判定(ByVal Argments As String) As String
        '引数を取得
        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
        ' The expected word is the first argument, parsed against the 判定 pattern.
        Dim 単語 As String = Args(0)

        Dim 出力 As String = ""
        If TextChangedObjects.Count = 0 Then
            出力 = "文字列が入力されていません"
        Else
            Dim LastTextChangedObject = TextChangedObjects.LastOrDefault
            If LastTextChangedObject.Text <> 単語 Then
                出力 = "入力された文字列が不適切です"
            Else
                ' Each pass with i ≥ 1 compares the gap between log entries Count-i and Count-1-i.
                ' For a 3-character word and 5 entries, this checks 4 against 3 and then 3 against
                ' 2. A 1-character word runs only i = 0, so it passes once the last text matches.
                For i = 0 To 単語.Length - 1
                    '最初の1回は無視
                    If i <> 0 Then
                        ' Too few logged changes to cover the word. No line break is needed here
                        ' because 出力 is still empty at this point.
                        If TextChangedObjects.Count - 1 - i < 0 Then
                            出力 += "一発で変換されていません"
                            Exit For
                        End If
                        Dim S1 = TextChangedObjects(TextChangedObjects.Count - i)
                        Dim S2 = TextChangedObjects(TextChangedObjects.Count - 1 - i)
                        Dim SipanObject = S1.TextChengedTime.Subtract(S2.TextChengedTime)
                        If SipanObject.TotalMilliseconds > interval Then
                            If 出力 <> "" Then
                                出力 += vbCrLf
                            End If
                            出力 += "一発で変換されていません"
                            Exit For
                        End If
                    End If
                Next
            End If
        End If


        Return 出力
    End Function

    Private Sub txt単語の登録_TextChanged(sender As Object, e As EventArgs) Handles txt単語の登録.TextChanged
        ' Timestamps come from Now, so each gap is measured against the system clock.
        Dim obj = New TextChangedObject With {.TextChengedTime = Now, .Text = txt単語の登録.Text}
        TextChangedObjects.Add(obj)

    End Sub
End Class
End Namespace
