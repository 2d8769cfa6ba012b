' Checks whether the value of the current Excel selection equals an expected value. The
' constructor registers a single-argument pattern, so item 0 of the list GetArgments returns is
' the expected value. 判定 turns the comparison into True or False, and 判定検査 passes the selection's
' value as text to Get判定検査. Both methods reach Excel through the typed App property and read
' whatever is selected when they run.
Option Strict Off         '遅延バインディング可
Option Explicit On        '変数は宣言必須
Option Infer Off          '型推論不可
Namespace Excel基準
    ''' <summary>
    ''' 選択範囲_値の判定・修正を行う
    ''' </summary>
    Public Class 選択範囲_値
        Inherits Office基準
        '===================================================
        'コンストラクタ
        '===================================================
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "選択範囲_値"
            m_ArgmentsPattern判定 = "ByVal 値 As Object"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        '===================================================
        '判定
        '===================================================
        ''' <summary>
        ''' 判定
        ''' </summary>
        ''' <param name="Argments">対象となるElementの属性</param>
        ''' <returns>判定結果。True(正常)かFalse(異常)を返す</returns>
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Argments_Array As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Option Strict Off makes this = a late-bound comparison between whatever
                ' Selection.Value returns and the parsed argument, so the result depends on the
                ' selection left in place by earlier steps.
                Return App.Selection.Value = CObj(Argments_Array.Item(0))
            Catch Ex As Exception
                ' Any error, including a comparison the runtime cannot carry out, is reported as
                ' abnormal.
                Return False
            End Try
        End Function
        '===================================================
        '判定検査
        '===================================================
        ''' <summary>
        ''' 判定検査
        ''' </summary>
        ''' <param name="Argments">対象となるElementの属性</param>
        ''' <returns>結果文字列</returns>
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argments_Array As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, CStr(App.Selection.Value))
            Catch Ex As Exception
                ' The exception message takes the place of the selection's value, so a report
                ' string is still returned.
                Return Get判定検査(Argments, Ex.Message)
            End Try
        End Function
        '===================================================
        '面倒なので定義
        '===================================================
        ''' <summary>
        ''' 対象アプリケーション型付き
        ''' </summary>
        ''' <value>Excelアプリケーション</value>
        ''' <returns>Excelアプリケーション</returns>
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.Excel.Application)
            End Get
        End Property
    End Class
End Namespace
