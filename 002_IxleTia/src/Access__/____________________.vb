' Checks the text form of one record from a query. It opens a snapshot Recordset on the given SQL,
' steps forward to the record at the given zero-based position, and joins that record's field
' values with single spaces. 判定 compares the joined text with the expected string, while 判定検査
' reports it, or the exception message, through Get判定検査. Both methods use the same loop and close
' the Recordset and the database in Finally.
Imports Microsoft.Office.Interop

Namespace Access基準
Public Class テーブル_レコード_文字列表現
	Inherits Office基準

	'=============================================================================
	'機能：コンストラクタ
	'引数：Office構造     :Office構造
	'戻値：なし
	Public Sub New(Office構造 As Office構造)
		MyBase.New(Office構造)

		m_Office基準ID = "テーブル_レコード_文字列表現"
		' args(0) is the SQL, args(1) the zero-based record position and args(2) the expected
		' text.
		m_ArgmentsPattern判定 = "ByVal SQL As String, ByVal レコードID As Integer, ByVal 文字列表現 As String"
		m_ArgmentsPatternSetup = ""
		m_ArgmentsPatternRemove = ""
		m_備考 = ""
	End Sub

	'=============================================================================
	'機能：基準が適合しているか否かを返す
	'引数：Argments         :Officeオートメーション用引数
	'戻値：基準に適合する場合はTrue、しない場合はFalse
	Public Overrides Function 判定(ByVal Argments As String) As Boolean
		Dim strValue As String = ""

		' GetArgments runs before the Try here, so a parsing failure propagates to the caller
		' instead of returning False.
		Dim args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

        Dim objDb As DAO.Database = Nothing
        Dim objRst As DAO.Recordset = Nothing

        Dim intRecordID As Integer = args(1)
        Dim intRecord As Integer = 0
        Try
            objDb = App.CurrentDb()
            objRst = objDb.OpenRecordset(args(0), DAO.RecordsetTypeEnum.dbOpenSnapshot)

            ' On an empty result MoveFirst raises a DAO error, which the Catch turns into False.
            objRst.MoveFirst()
            Do Until objRst.EOF
                ' intRecord counts from 0, so ID 0 is the first row; if the ID is past the last
                ' row, the loop ends at EOF with strValue still "".
                If intRecord = intRecordID Then
                    For intColmun As Integer = 0 To objRst.Fields.Count - 1
                        If strValue <> "" Then
                            strValue &= " "
                        End If
                        ' Values are joined with one space and no leading separator, so a row
                        ' holding 5, Tokyo and 3.5 gives "5 Tokyo 3.5".
                        strValue &= objRst.Fields(intColmun).Value.ToString
                    Next
                    Exit Do
                End If
                intRecord += 1

                objRst.MoveNext()
            Loop

            Return strValue = args(2)

        Catch ex As Exception
            Return False

        Finally
            ' Both objects are closed in Finally whether the comparison returned or an exception
            ' was caught; the Nothing checks cover a failure before they were assigned.
            If objRst IsNot Nothing Then
                objRst.Close()
            End If
            If objDb IsNot Nothing Then
                objDb.Close()
            End If

        End Try
	End Function

	'=============================================================================
	'機能：判定検査結果を文字列で返す
	'引数：Argments     :Officeオートメーション用引数
	Public Overrides Function 判定検査(ByVal Argments As String) As String
		Dim strValue As String = ""

		' This follows the same walk as 判定; only the last step differs, reporting the joined text
		' instead of comparing it.
		Dim args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

        Dim objDb As DAO.Database = Nothing
        Dim objRst As DAO.Recordset = Nothing

        Dim intRecordID As Integer = args(1)
        Dim intRecord As Integer = 0

        Try
            objDb = App.CurrentDb()
            objRst = objDb.OpenRecordset(args(0), DAO.RecordsetTypeEnum.dbOpenSnapshot)

            objRst.MoveFirst()
            Do Until objRst.EOF
                If intRecord = intRecordID Then
                    For intColmun As Integer = 0 To objRst.Fields.Count - 1
                        If strValue <> "" Then
                            strValue &= " "
                        End If
                        strValue &= objRst.Fields(intColmun).Value.ToString
                    Next
                    Exit Do
                End If
                intRecord += 1

                objRst.MoveNext()
            Loop

            Return Get判定検査(Argments, strValue)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)

        Finally
            If objRst IsNot Nothing Then
                objRst.Close()
            End If
            If objDb IsNot Nothing Then
                objDb.Close()
            End If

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
