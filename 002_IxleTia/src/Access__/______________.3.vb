' Checks whether a named field belongs to a table's primary key in the current DAO database. 判定
' walks the table's indexes, skips the non-primary ones, and reports whether the field appears in
' the first primary index it meets. 判定検査 collects the field names of every primary index into one
' string for Get判定検査. Any exception gives False or its message.
Imports Microsoft.Office.Interop

Namespace Access基準
Public Class テーブル_フィールド_主キー
	Inherits Office基準

	'=============================================================================
	'機能：コンストラクタ
	'引数：Office構造     :Office構造
	'戻値：なし
	Public Sub New(Office構造 As Office構造)
		MyBase.New(Office構造)

		m_Office基準ID = "テーブル_フィールド_主キー"
		' Unlike the field-property checks, the table name comes first here: args(0) is the table
		' and args(1) the field.
		m_ArgmentsPattern判定 = "ByVal テーブル名 As String, ByVal フィールド名 As String"
		m_ArgmentsPatternSetup = ""
		m_ArgmentsPatternRemove = ""
		m_備考 = ""
	End Sub

	'=============================================================================
	'機能：基準が適合しているか否かを返す
	'引数：Argments         :Officeオートメーション用引数
	'戻値：基準に適合する場合はTrue、しない場合はFalse
	Public Overrides Function 判定(ByVal Argments As String) As Boolean
		Try
			Dim args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
			Dim strArgmentsFieldName As String = args(1)

			' Only the first primary index found is examined, because Return stops the loop
			' after it.
			For Each index As DAO.Index In App.CurrentDb.TableDefs(args(0)).Indexes
                ' A table with no primary index never reaches the Return inside the loop and falls
                ' through to the Return False after it.
                If Not index.Primary Then Continue For

                '現在の主キーを走査する
                Dim bResult As Boolean = False
                ' One matching column in a multi-field key is enough, so for a key on ID and Code
                ' the field name Code gives True.
                For Each field As DAO.Field In index.Fields
                    If field.Name = strArgmentsFieldName Then
                        bResult = True
                        Exit For
                    End If
                Next
                If Not bResult Then
                    Return False
                End If
                Return True
            Next

			Return False

		Catch ex As Exception
			Return False

		End Try
	End Function

	'=============================================================================
	'機能：判定検査結果を文字列で返す
	'引数：Argments     :Officeオートメーション用引数
	Public Overrides Function 判定検査(ByVal Argments As String) As String
		Try
            Dim args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Dim strCurrentFieldName As String = ""

            For Each index As DAO.Index In App.CurrentDb.TableDefs(args(0)).Indexes
                If Not index.Primary Then Continue For

                '現在の主キーを走査する
                For Each field As DAO.Field In index.Fields
                    ' Each name is followed by a space, so a key on ID and Code yields "ID Code "
                    ' with a trailing space, and a table without a primary index yields "".
                    strCurrentFieldName &= field.Name & " "
                Next
            Next

            Return Get判定検査(Argments, strCurrentFieldName)

		Catch ex As Exception
			Return Get判定検査(Argments, ex.Message)

		End Try
	End Function

	'============================================================================
	'属性：Accessオートメーション用オブジェクトの参照
	Protected ReadOnly Property App As Access.Application
		Get
			Return m_Office構造.App
		End Get
	End Property

	'============================================================================
	'属性：Access操作は単一インスタンス
	Private ReadOnly Property Access操作 As Access操作
		Get
			Return Dalrorio.App構造.App操作
		End Get
	End Property

End Class
End Namespace
