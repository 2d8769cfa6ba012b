' Checks whether a named table in the current Access database has a field with a given name, and
' lists that table's field names for inspection. The constructor sets a two-argument pattern,
' table name then field name, that both checks parse with GetArgments. Each check looks up the
' table in App.CurrentDb.TableDefs and walks its DAO Fields collection.
Namespace Access基準
Public Class テーブル_フィールド名
    Inherits IxleTia.Office基準

    ''' <summary>
    ''' テーブル_フィールド名
    ''' </summary>
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        m_Office基準ID = "テーブル_フィールド名"
        m_ArgmentsPattern判定 = "ByVal テーブル名 As String, ByVal フィールド名 As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    ''' <summary>
    ''' 判定をする
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim mArgments = GetArgments(Argments, m_ArgmentsPattern判定)
            Dim Result = False
            ' The loop stops at the first field whose name equals the second argument by plain VB
            ' string equality, with no trimming.
            For Each field As DAO.Field In App.CurrentDb.TableDefs(mArgments(0)).Fields
                If field.Name = mArgments(1) Then
                    Result = True
                    Exit For
                End If
            Next

            Return Result

        Catch ex As Exception
            ' A missing table or malformed arguments throw here and give False, the same result as
            ' a table without the field.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 判定検査をする
    ''' </summary>
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim mResult = ""
            Dim mArgments = GetArgments(Argments, m_ArgmentsPattern判定)

            For Each field As DAO.Field In App.CurrentDb.TableDefs(mArgments(0)).Fields
                ' Each name is followed by one space, so fields ID and Name give "ID Name " with a
                ' trailing space, and a table with no fields gives "".
                mResult &= field.Name & " "
            Next

            Return Get判定検査(Argments, mResult)
        Catch ex As Exception
            ' Lookup errors, such as an unknown table name, appear as the exception message
            ' instead of the field list.
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Both checks read the database through the Access application held by the Office構造 passed to
    ''' the constructor.
    ''' </summary>
    Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作 As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property

End Class
End Namespace
