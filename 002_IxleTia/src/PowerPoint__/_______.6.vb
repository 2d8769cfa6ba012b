' Checks which action a shape performs for a given mouse activation, and reports the actual action
' for diagnostics. The constructor registers the check's ID and its four-argument pattern with
' Office基準. Both 判定 and 判定検査 parse the argument string against that pattern and walk slide, shape
' and action setting on the active presentation through App.
Namespace PowerPoint基準
    Public Class 動作設定_動作
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "動作設定_動作" 'For文章表記
            ' Arguments arrive in pattern order, so index 3 is the slide, 2 the shape, 1 the
            ' activation and 0 the expected action.
            m_ArgmentsPattern判定 = "ByVal 動作 As PpActionType, ByVal アクション As PpMouseActivation, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = "" 'クラス生成後に与えることのできるパラメータ
            m_ArgmentsPatternRemove = "" 'クラス削除時に与えることのできるパラメータ
            m_備考 = "" 'メモがあればここへ
        End Sub

        '判定関数
        '修正タイミングでString(0 to *)として配列を返してくれます
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' For "ppActionHyperlink, ppMouseClick, 2, 1" this reads the click setting of
                ' shape 2 on slide 1; the slide and shape indexes are 1-based PowerPoint indexes.
                Return App.ActivePresentation.Slides(CInt(Int32.Parse(コマンド(3)))).Shapes(CInt(Int32.Parse(コマンド(2)))).ActionSettings(CType(コマンド(1), Microsoft.Office.Interop.PowerPoint.PpMouseActivation)).Action = コマンド(0)
            Catch ex As Exception
                ' Non-numeric slide or shape text makes Int32.Parse throw, and an out-of-range
                ' index fails inside PowerPoint; both give False.
                Return False
            End Try
        End Function

        '判定検査関数
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Return Get判定検査(Argments, App.ActivePresentation.Slides(CInt(Int32.Parse(コマンド(3)))).Shapes(CInt(Int32.Parse(コマンド(2)))).ActionSettings(CType(コマンド(1), Microsoft.Office.Interop.PowerPoint.PpMouseActivation)).Action)
            Catch ex As Exception
                ' On failure the exception message is reported in place of the action value.
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class
End Namespace
