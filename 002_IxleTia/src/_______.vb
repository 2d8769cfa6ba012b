''' <summary>
''' When the button is clicked, walks through the text box content from one "(" to the next and
''' shows the built-up string in a message box.
''' </summary>
Public Class 購入チェック製品条件テスト

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim sTextKaikei As String = txt購入チェック製品条件.Text
        Dim sSps As String = "("

        Dim sAns As String = ""

        Dim i関数 As Integer
        i関数 = sTextKaikei.IndexOf(sSps)
        ' IndexOf returns -1 once no further "(" exists, which ends the loop.
        While 0 <= i関数

            If sAns <> "" Then
                sAns &= vbCrLf
            End If
            sAns = sAns & sAns

            ' Searching resumes just past the found "(" so the same match isn't found again.
            Dim i As Integer = i関数 + sSps.Length
            If i < sTextKaikei.Length Then

                i関数 = sTextKaikei.IndexOf(sSps, i)
            Else
                Exit While

            End If
        End While
        MsgBox(sAns)

    End Sub
End Class
