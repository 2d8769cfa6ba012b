' Setup starts Excel through the PowerPoint操作 in Dalrorio.App構造. It then places the window using
' the current 問題's taskbar and maximize flags, and opens the named file. Remove ends Excel. Both
' swallow every exception, so a failed step silently leaves the earlier ones in effect.
Namespace PowerPoint設定
Public Class Excel起動
  Inherits Office設定

  Sub New(ByVal Office構造 As PowerPoint構造)
    MyBase.new(Office構造)
    m_Office設定ID = "Excel起動"
    m_ArgmentsPatternSetup = "ByVal ファイル名 As String"
    m_ArgmentsPatternRemove = ""
    m_ArgmentsPatternSetupRemove = ""
  End Sub


  Public Overrides Sub Setup(ByVal [Argments] As String)
    Try
      Dim callerArgments As ArrayList = GetArgments([Argments], m_ArgmentsPatternSetup)
      Dim app操作 = DirectCast(Dalrorio.App構造.App操作, PowerPoint操作)
      app操作.Excel起動()
      app操作.Excelの配置(Dalrorio.問題c.現在の問題.タスクバーを表示, Dalrorio.問題c.現在の問題.問題フォームを最大化)
      ' The file name is joined to the default folder with a backslash, so "a.xlsx" opens
      ' "<default folder>\a.xlsx".
      app操作.Excelファイルを開く(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & callerArgments(0))
    Catch ex As Exception
    End Try
  End Sub

  Public Overrides Sub Remove(ByVal [Argments] As String)
    Try
      Dim app操作 = DirectCast(Dalrorio.App構造.App操作, PowerPoint操作)
      app操作.Excel終了()
    Catch ex As Exception
    End Try
  End Sub

End Class
End Namespace
