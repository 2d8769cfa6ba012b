' A fixed, ordered list of setting names. Several of them equal the m_Office設定ID strings set by
' classes in this namespace.
Namespace PowerPoint設定
Public Class PowerPoint設定リスト
  Inherits ArrayList
  Sub New()
    Add("Word文書にエクスポート")
    Add("グリッド_表示")
    Add("テンプレートの作成")
    Add("ファイル")
    Add("画像")
    Add("Excel起動")
    Add("Officeのカスタムテンプレートをクリア")
    Add("ユーザーテンプレート_配色")
    Add("ユーザーテンプレート_フォント")
    Add("Officeのカスタムテンプレートをコピー")

    Add("Office強制終了")
  End Sub
End Class

End Namespace
