' Checks whether the active Excel window shows formulas instead of values, as one criterion in a
' set built on Office基準. The constructor registers the criterion ID and a single Boolean argument
' pattern. 判定 parses the argument string against that pattern and compares it with the window's
' setting. 判定検査 reports the actual setting through Get判定検査. Both reach Excel through App, which
' forwards to the shared Office構造.
Namespace Excel基準
Public Class 数式の表示 : Inherits Office基準
    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    ''コンストラクタメソッド
    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "数式の表示"
        m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub


    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    ''検査処理-判定
    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Any failure, such as no active window or an argument that cannot be parsed, makes
            ' this check return False instead of throwing.
            Return (App.ActiveWindow.DisplayFormulas = 引数(0))
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActiveWindow.DisplayFormulas)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    ''内部同位プロパティ
    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
End Namespace
