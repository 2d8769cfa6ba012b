' Checks whether a form's record source matches an expected text. Both methods open the named form
' hidden, read RecordSource, and run it through CommonCode.不要な文字列をすべて削除する once each for space,
' carriage return and line feed. The expected argument gets only the space pass. 判定 compares the
' two with Like and returns False on any failure. 判定検査 builds a two-line report of both strings
' for Get判定検査.
Imports System.Collections

Namespace Access基準
''' <summary>
'''   フォームのレコードソースの判定を行う。
''' </summary>
Public Class フォーム_レコードソース
 Inherits Office基準
  Protected ReadOnly Property App() As Microsoft.Office.Interop.Access.Application
    Get
      Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
    End Get
  End Property

  Private ReadOnly Property Access操作() As Access操作
    Get
      Return CType(Dalrorio.App構造.App操作, Access操作)
    End Get
  End Property
  Public Sub New(ByVal Office構造 As Office構造)
    MyBase.New(Office構造)
    m_Office基準ID = "フォーム_レコードソース"
    m_ArgmentsPattern判定 = "ByVal レコードソース As String, ByVal フォーム名 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_備考 = ""
  End Sub
  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Call Access操作.フォームを開く(CType(ArrayList(1), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      ' The three passes run in sequence on the same string, so the query text is taken from the
      ' form and the argument text from index 0.
      Dim クエリ1 As String = CommonCode.不要な文字列をすべて削除する(App.Forms(ArrayList(1)).RecordSource, " ")
      クエリ1 = CommonCode.不要な文字列をすべて削除する(クエリ1, vbCr)
      クエリ1 = CommonCode.不要な文字列をすべて削除する(クエリ1, vbLf)
      ' The argument receives only the space pass, so any carriage return or line feed left in it
      ' takes part in the match.
      Dim クエリ2 As String = CommonCode.不要な文字列をすべて削除する(ArrayList(0), " ")
      ' Like treats the argument as the pattern, so a * in it matches any run of characters. For
      ' example, "SELECT*FROMT;" matches both "SELECT*FROMT;" and "SELECTA,BFROMT;". Case handling
      ' follows the module's Option Compare setting.
      Return クエリ1 Like クエリ2
    Catch ex As System.Exception
      Return False
    End Try
  End Function
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Call Access操作.フォームを開く(CType(ArrayList(1), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      Dim クエリ1 As String = CommonCode.不要な文字列をすべて削除する(App.Forms(ArrayList(1)).RecordSource, " ")
      クエリ1 = CommonCode.不要な文字列をすべて削除する(クエリ1, vbCr)
      クエリ1 = CommonCode.不要な文字列をすべて削除する(クエリ1, vbLf)
      Dim クエリ2 As String = CommonCode.不要な文字列をすべて削除する(ArrayList(0), " ")
      ' The report starts with a line break so that the query line and the argument line each sit
      ' on their own line.
      Dim ComparedContents As String = vbCrLf
      ComparedContents &= "クエリ：" & クエリ1 & vbCrLf
      ComparedContents &= "引　数：" & クエリ2
      Return Get判定検査(Argments, ComparedContents)
    Catch exception As System.Exception
      Return Get判定検査(Argments, exception.Message)
    End Try
  End Function
End Class
End Namespace
