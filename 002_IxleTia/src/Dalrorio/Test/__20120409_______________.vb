Imports IxleTia
Imports Access = Microsoft.Office.Interop.Access

#Region "01.テスト定義"
#If TEST Then

Imports Dalrorio.テストTools
Imports T = Dalrorio.テストTools.テストオブジェクト
Imports IxleTia.Access基準

Namespace Global.Dalrorio.Test
#Region "10-08_モジュール"
#Region "10-08-02_コード"
#Region "10-08-02-06_変数宣言"
Partial Public Class ユニットテスト
#Region "10-08-02-06-01_グローバル変数"
    ''' <summary>
    ''' Registers the method as a test under T.テーブル_レコード数 and checks the record count of one table
    ''' through the テーブル_レコード数 checker built on App基準().
    ''' </summary>
    <Test(T.テーブル_レコード数)>
    Public Sub _10_08_02_06_01_グローバル変数()
        With Me.Asserter(New テーブル_レコード数(App基準()))
            ' Arguments go in the order count, then table name, as the constructor's judgement
            ' pattern expects; the check passes only if the table holds exactly 60 records.
            .Assert(60, "テーブル1_集計_種目")
        End With
    End Sub
#End Region
End Class
#End Region
#End Region
#End Region

Partial Public Class ユニットテスト
#Region "テスト対象を生成"
#End Region
End Class

#Region "Localプロパティ"
Partial Public Class ユニットテスト
#Region "オブジェクト操作のサブクラスオブジェクト"
    Private ReadOnly Property App操作() As Dalrorio.Access操作
        Get
            ' CType on a reference type throws InvalidCastException if the shared App操作 is not an
            ' Access操作.
            Return CType(Dalrorio.App構造.App操作, Dalrorio.Access操作)
        End Get
    End Property
#End Region
#Region "変数定義"
#End Region
End Class
#End Region

End Namespace

#End If
#End Region

Namespace Access基準

    Public Class テーブル_レコード数
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "テーブル_レコード数"
            ' CommonCode.GetArgments uses this pattern to split the argument text, so index 0
            ' holds the count and index 1 holds the table name.
            m_ArgmentsPattern判定 = "ByVal 数 As Integer, ByVal テーブル名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Any exception, such as an unknown table name or unparsable arguments, returns
                ' False instead of propagating.
                Return App.CurrentDb().TableDefs(引数(1)).RecordCount = 引数(0)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The actual RecordCount is reported as text; if reading it fails, the exception
                ' message is reported instead.
                Return Get判定検査(Argments, CStr(App.CurrentDb().TableDefs(引数(1)).RecordCount))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作() As Access操作
            Get
                Return CType(Dalrorio.App構造.App操作, Access操作)
            End Get
        End Property
    End Class

End Namespace
