' Checks the width of one control on a form against an expected value. Both methods parse three
' arguments, open the form hidden through Access操作, then read Width from the named control. 判定
' returns whether the width equals the argument, with any failure, such as a missing form or
' control, giving False. 判定検査 passes the width or the exception's message to Get判定検査.
Imports System.Collections

Namespace Access基準
''' <summary>
'''   フォームコントロールの幅の判定を行う。
''' </summary>
Public Class フォーム_コントロール_幅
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
    m_Office基準ID = "フォーム_コントロール_幅"
    ' Index 0 is the expected width, index 1 the control name and index 2 the form name.
    m_ArgmentsPattern判定 = "ByVal 幅 As Short, ByVal コントロール名 As String, ByVal フォーム名 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_備考 = ""
  End Sub
  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Call Access操作.フォームを開く(CType(ArrayList(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      ' Access measures Width in twips, so the expected value must be given in twips, for example
      ' 1440 for one inch.
      Return App.Forms(ArrayList(2)).Controls(ArrayList(1)).Width = ArrayList(0)
    Catch ex As System.Exception
      Return False
    End Try
  End Function
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Call Access操作.フォームを開く(CType(ArrayList(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      Return Get判定検査(Argments, CType(App.Forms(ArrayList(2)).Controls(ArrayList(1)).Width, String))
    Catch exception As System.Exception
      Return Get判定検査(Argments, exception.Message)
    End Try
  End Function
End Class
End Namespace
