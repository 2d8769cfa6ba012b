''' <summary>
''' Shows a summary of the upcoming CAT exam from the shared Dalrorio state and closes with OK once
''' the exam has been started. The load handler fills the labels. The GO button handler awaits 試験開始
''' before returning OK.
''' </summary>
Public Class frm_CAT試験継続

    Private Sub frm_CAT試験継続_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(Me, {lbl試験区分名, lbl試験時間, lbl問題数, pnl試験環境, lbl試験について}, False)

        '<試験環境>
        lbl試験区分名.Text = Dalrorio.科目.科目マスター.科目名 & "（" & Dalrorio.CATManager.Office区分 & "）"
        lblCAT試験継続.Text = Dalrorio.CATManager.Office区分 & "の試験を開始します"

        ' The time limit in minutes appears only when 終了方法_試験時間 is set; otherwise a fixed resource
        ' text follows the caption.
        If (Dalrorio.CATManager.CAT環境設定.終了方法_試験時間) Then
            lbl試験時間.Text = CommonCode.GetResourceString("r161118162031186", "IxleTia.LocalizeResourceString") & "：" & Dalrorio.CATManager.CAT環境設定.試験時間_分 & " " & CommonCode.GetResourceString("r161118162043663", "IxleTia.LocalizeResourceString")
        Else
            lbl試験時間.Text = CommonCode.GetResourceString("r161118162031186", "IxleTia.LocalizeResourceString") & "：" & CommonCode.GetResourceString("r180111104759942", "IxleTia.LocalizeResourceString")
        End If

        ' The item count is shown only when ending by item count is enabled, following the same
        ' pattern as the time label.
        If (Dalrorio.CATManager.CAT環境設定.終了方法_項目数) Then
            lbl問題数.Text = CommonCode.GetResourceString("r161115175033726", "IxleTia.LocalizeResourceString") & "：" & Dalrorio.CATManager.CAT環境設定.項目数
        Else
            lbl問題数.Text = CommonCode.GetResourceString("r161115175033726", "IxleTia.LocalizeResourceString") & "：" & CommonCode.GetResourceString("r180111105251317", "IxleTia.LocalizeResourceString")
        End If

        lbl試験について.Visible = Dalrorio.CATManager.CAT環境設定.終了方法_収束値.Value

    End Sub

    Private Async Sub btn次へ_Click(sender As System.Object, e As System.EventArgs) Handles btnGO.Click
        ' DialogResult is set only after the awaited start finishes, so a failing start leaves the
        ' dialog open.
        Await Dalrorio.学習.試験開始(True)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
