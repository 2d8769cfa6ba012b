Imports System.Threading.Tasks

Partial Public Class 学習
    ''' <summary>
    ''' 試験を始める。CAT科目は CATManager で最初のアイテムを出題し（継続=True は次のOffice区分）、
    ''' それ以外は出題する問題すべてを試験モードで出題する。学習経過時間は試験の残り時間（秒）。
    ''' </summary>
    Public Function 試験開始(ByVal 継続 As Boolean) As Task
        If m_Parent.科目マスター.CAT Then
            Dalrorio.CATManager.試験準備(継続)
            学習モード = 学習モード区分.CATモード
            試験終了区分 = 試験終了区分.試験時間内
            学習経過時間 = If(CATManager.CAT環境設定.終了方法_試験時間 = True, CInt(CATManager.CAT環境設定.試験時間_分) * 60, 0)
            Dalrorio.CATManager.次のアイテムを出題する()
        Else
            学習モード = 学習モード区分.試験モード
            試験終了区分 = 試験終了区分.試験時間内
            m_Parent.問題c.Build(学習モード区分.試験モード)
            学習開始(-1)
            学習経過時間 = m_Parent.科目マスター.試験時間_分 * 60
        End If
        Return Task.CompletedTask
    End Function
End Class

Partial Public Class 問題
    ''' <summary>この問題のアイテムの目標正答確率偏差値（CAL：この偏差値以上の問題が学習対象）</summary>
    Public ReadOnly Property 目標正答確率偏差値 As Double
        Get
            Return 科目.アイテムc.First(Function(x) x.問題ID = 問題ID).目標正答確率偏差値
        End Get
    End Property
End Class
