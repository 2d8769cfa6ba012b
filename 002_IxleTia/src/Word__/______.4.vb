' Checks which table style is applied to a given table in the active document. 判定 compares style
' names, and 判定検査 passes the name it found, or the error message, to Get判定検査.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Namespace Word基準
Public Class 表_スタイル : Inherits Office基準

  Public Sub New(ByVal Office構造 As Office構造)
    MyBase.New(Office構造)

    m_Office基準ID = "表_スタイル"

    m_ArgmentsPattern判定 = "ByVal 表番号 As Integer, ByVal スタイル名 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""

    m_備考 = ""
  End Sub

  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      ' Table.Style comes back as a late-bound object, so it is cast to Word.Style before reading
      ' NameLocal, which is the name in Word's interface language; an expected name written in
      ' another language will not match.
      Return (CType(App.ActiveDocument.Tables(Args(0)).Style, Word.Style).NameLocal = Args(1))

    Catch ex As Exception
      Return False
    End Try
  End Function

  '-----------------------------------------------------------
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      Return Get判定検査(Argments, CType(App.ActiveDocument.Tables(Args(0)).Style, Word.Style).NameLocal)

    Catch ex As Exception
      ' On failure the exception message takes the place of the style name.
      Return Get判定検査(Argments, ex.Message)
    End Try
  End Function

  '-----------------------------------------------------------
  Protected ReadOnly Property App() As Word.Application
    Get
      Return m_Office構造.App
    End Get
  End Property

End Class
End Namespace
