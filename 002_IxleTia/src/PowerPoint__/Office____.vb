Namespace PowerPoint設定
''' <summary>
''' Registers a setting with ID Office強制終了 whose Remove step forcibly ends a running PowerPoint
''' process, leaving all three argument patterns empty.
''' </summary>
Public Class Office強制終了
  Inherits Office設定

  Sub New(ByVal Office構造 As PowerPoint構造)
    MyBase.new(Office構造)
    m_Office設定ID = "Office強制終了"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_ArgmentsPatternSetupRemove = ""
  End Sub

  ''' <summary>
  ''' The argument is never read, so Remove behaves the same whatever is passed.
  ''' </summary>
  Public Overrides Sub Remove(ByVal [Argments] As String)
    Try
      ' Ends one PowerPoint process and blocks until it exits. Errors are ignored.
      If 起動中のプロセス数("POWERPNT") <> 0 Then
        Dim powerPointProcess As Process = 起動プロセスの取得("POWERPNT")
        powerPointProcess.Kill()
        powerPointProcess.WaitForExit()
      End If
    Catch ex As Exception
    End Try
  End Sub
End Class
End Namespace
