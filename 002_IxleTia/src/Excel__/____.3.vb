' Checks whether one worksheet of the running Excel application holds an expected number of
' pictures. The constructor registers the ID and the argument pattern that both checks hand to
' GetArgments, and the order in that pattern decides which list item is the count and which is the
' sheet. 判定 reduces the check to True or False, while 判定検査 reports the actual count through
' Get判定検査; both reach Excel through the typed App property.
Option Strict Off         '遅延バインディング可
Option Explicit On        '変数は宣言必須
Option Infer Off          '型推論不可
Namespace Excel基準
    ''' <summary>
    ''' 画像_数の判定・修正を行う
    ''' </summary>
    Public Class 画像_数
        Inherits Office基準
        '===================================================
        'コンストラクタ
        '===================================================
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "画像_数"
            ' Item 0 of the parsed list is the expected count and item 1 the sheet number;
            ' reordering this pattern swaps them in both checks.
            m_ArgmentsPattern判定 = "ByVal 数 As Integer, Optional ByVal シート番号 As Integer = 1"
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
                ' The sheet number is parsed from text before indexing the one-based Worksheets
                ' collection, and with Option Strict Off the count is compared late-bound with the
                ' Object item, so 数=3 with シート番号=2 is True only when the second sheet has exactly
                ' 3 pictures.
                Return App.Worksheets(Integer.Parse(CType(Argments_Array.Item(1), String))).Pictures.Count = CObj(Argments_Array.Item(0))
            Catch Ex As Exception
                ' A missing item, an unparsable sheet number, a missing sheet or a failed
                ' comparison all end here as abnormal instead of propagating.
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
                Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CType(Argments_Array.Item(1), String))).Pictures.Count))
            Catch Ex As Exception
                ' The exception text stands in for the count, so the report is still produced.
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
