''' <summary>
''' Turns survey category strings into survey forms and survey data. Three methods take the school
''' category and share one mapping, which each must repeat. University maps to the version-3
''' university form, Univcoop and Lanvitro both map to Univcoop3, and Corporation stays Corporation.
''' Any other value, including Nothing or an empty string, falls to Case Else and throws.
''' GetQuestionaryByアンケート区分 instead takes the survey category and also accepts the older 1 and 2
''' variants. It can set the form up for viewing only. Adding a school category means editing all
''' three school-keyed switches together.
''' </summary>
Public Class QuestionaryManager
    ''' <summary>
    ''' Returns the survey category for a school category, for example "Lanvitro" gives "Univcoop3".
    ''' That result is a value GetQuestionaryByアンケート区分 accepts.
    ''' </summary>
    Public Shared Function Getアンケート区分(ByVal スクールアンケート区分 As String) As String
        Select Case スクールアンケート区分
            Case "University"
                Return "University3"
            Case "Univcoop", "Lanvitro"
                Return "Univcoop3"
            Case "Corporation"
                Return "Corporation"
            Case Else
                Throw New Exception("このスクールアンケート区分は不適切です")
        End Select
    End Function

    ''' <summary>
    ''' Follows the same mapping as Getアンケート区分 and returns what Downloadアンケート on the chosen form
    ''' type gives.
    ''' </summary>
    Public Shared Function Downloadアンケート(ByVal スクールアンケート区分 As String) As psService.アンケート
        Select Case スクールアンケート区分
            Case "University"
                Return Questionary_University3.Downloadアンケート
            Case "Univcoop", "Lanvitro"
                Return Questionary_Univcoop3.Downloadアンケート
            Case "Corporation"
                Return Questionary_Corporation.Downloadアンケート
            Case Else
                Throw New Exception("このスクールアンケート区分は不適切です")
        End Select
    End Function

    ''' <summary>
    ''' Returns a new form for the school category with its buttons left as designed, so it stays
    ''' editable.
    ''' </summary>
    Public Shared Function GetQuestionaryByスクールアンケート区分(ByVal スクールアンケート区分 As String) As Questionary
        Select Case スクールアンケート区分
            Case "University"
                Return New Questionary_University3
            Case "Univcoop", "Lanvitro"
                Return New Questionary_Univcoop3
            Case "Corporation"
                Return New Questionary_Corporation
            Case Else
                Throw New Exception("このスクールアンケート区分は不適切です")
        End Select
    End Function

    ''' <summary>
    ''' Takes the survey category, not the school category: "Lanvitro" is not accepted here and
    ''' throws, so convert it with Getアンケート区分 first. Each of the seven branches builds a different
    ''' form type but applies the same read-only changes.
    ''' </summary>
    Public Shared Function GetQuestionaryByアンケート区分(ByVal アンケート区分 As String, ByVal 編集不可 As Boolean) As Questionary
        Select Case アンケート区分
            Case "University"
                Dim result As New Questionary_University
                ' For view-only use, the btnYes and clear-all buttons are hidden. btnNo is
                ' relabelled "閉じる" and moved to point (12, 3), so it becomes the only way out of
                ' the form.
                If 編集不可 Then
                    result.btnYes.Visible = False
                    result.btnすべてクリア.Visible = False
                    result.btnNo.Text = "閉じる"
                    result.btnNo.Location = New System.Drawing.Point(12, 3)
                End If
                Return result
            Case "Univcoop"
                Dim result As New Questionary_Univcoop
                If 編集不可 Then
                    result.btnYes.Visible = False
                    result.btnすべてクリア.Visible = False
                    result.btnNo.Text = "閉じる"
                    result.btnNo.Location = New System.Drawing.Point(12, 3)
                End If
                Return result
            ' The "2" and unnumbered variants can only be reached through this method; the
            ' school-category methods never produce them.
            Case "University2"
                Dim result As New Questionary_University2
                If 編集不可 Then
                    result.btnYes.Visible = False
                    result.btnすべてクリア.Visible = False
                    result.btnNo.Text = "閉じる"
                    result.btnNo.Location = New System.Drawing.Point(12, 3)
                End If
                Return result
            Case "Univcoop2"
                Dim result As New Questionary_Univcoop2
                If 編集不可 Then
                    result.btnYes.Visible = False
                    result.btnすべてクリア.Visible = False
                    result.btnNo.Text = "閉じる"
                    result.btnNo.Location = New System.Drawing.Point(12, 3)
                End If
                Return result
            Case "University3"
                Dim result As New Questionary_University3
                If 編集不可 Then
                    result.btnYes.Visible = False
                    result.btnすべてクリア.Visible = False
                    result.btnNo.Text = "閉じる"
                    result.btnNo.Location = New System.Drawing.Point(12, 3)
                End If
                Return result
            Case "Univcoop3"
                Dim result As New Questionary_Univcoop3
                If 編集不可 Then
                    result.btnYes.Visible = False
                    result.btnすべてクリア.Visible = False
                    result.btnNo.Text = "閉じる"
                    result.btnNo.Location = New System.Drawing.Point(12, 3)
                End If
                Return result
            Case "Corporation"
                Dim result As New Questionary_Corporation
                If 編集不可 Then
                    result.btnYes.Visible = False
                    result.btnすべてクリア.Visible = False
                    result.btnNo.Text = "閉じる"
                    result.btnNo.Location = New System.Drawing.Point(12, 3)
                End If
                Return result
            Case Else
                Throw New Exception("このスクールアンケート区分は不適切です")
        End Select
    End Function

End Class
