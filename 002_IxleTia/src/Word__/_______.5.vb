' Checks whether the active Word window shows formatting marks (ShowAll) as expected. 判定 compares
' against a Boolean argument, and 判定検査 passes the current setting, or the error text, to Get判定検査.
Option Explicit On
Imports System.Windows.Forms
Imports Microsoft.Office.Interop

Namespace Word基準
Public Class 編集記号の表示 : Inherits Office基準

  Public Sub New(ByVal Office構造 As Office構造)
    MyBase.New(Office構造)

    m_Office基準ID = "編集記号の表示"

    m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
  End Sub

  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      ' Only the view of the active pane is read, so in a split window the other pane is not
      ' checked; with no window open, ActiveWindow throws and the check returns False.
      Return (App.ActiveWindow.ActivePane.View.ShowAll = Args(0))

    Catch ex As Exception
      Return False
    End Try
  End Function

  '-----------------------------------------------------------
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim Args As ArrayList
      Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

      Return Get判定検査(Argments, App.ActiveWindow.ActivePane.View.ShowAll)

    Catch ex As Exception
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
