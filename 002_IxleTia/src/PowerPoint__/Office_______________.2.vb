' Setup copies a named file from the default folder into the "Office のカスタム テンプレート" folder under
' the user's Documents folder. Remove deletes the file of that name there. Both take the same
' single file-name argument, so Remove undoes a matching Setup, and neither reports errors.
Imports System.IO

Namespace PowerPoint設定
Public Class Officeのカスタムテンプレートをコピー
  Inherits Office設定

  Sub New(ByVal Office構造 As Office構造)
    MyBase.new(Office構造)
    m_Office設定ID = Me.GetType.Name
    m_ArgmentsPatternSetup = "ByVal ファイル名 As String"
    m_ArgmentsPatternRemove = "ByVal ファイル名 As String"
    m_ArgmentsPatternSetupRemove = ""
    m_備考 = "既定のフォルダのファイルをコピーする"
  End Sub

  Public Overrides Sub Setup(ByVal [Argments] As String)
    Try
      Dim callerArgments As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)
      Dim copyFrom As String = Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & callerArgments(0)
      Dim copyTo As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Office のカスタム テンプレート\" & callerArgments(0)
      ' A missing source file is skipped silently, and overwrite True replaces an earlier copy. If
      ' the target folder does not exist, File.Copy throws and the Catch hides it.
      If File.Exists(copyFrom) = True Then File.Copy(copyFrom, copyTo, True)
    Catch ex As Exception
    End Try
  End Sub

  Public Overrides Sub Remove(ByVal [Argments] As String)
    Try
      Dim callerArgments As ArrayList = GetArgments(Argments, m_ArgmentsPatternRemove)
      Dim linkPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Office のカスタム テンプレート\" & callerArgments(0)
      If File.Exists(linkPath) Then File.Delete(linkPath)
    Catch ex As Exception
    End Try
  End Sub

End Class
End Namespace
