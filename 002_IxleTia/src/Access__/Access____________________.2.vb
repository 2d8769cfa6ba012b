Imports System.Collections

Namespace Access基準
''' <summary>
'''   フォームコントロールの幅より大なりの判定を行う。
''' </summary>
Public Class フォーム_コントロール_幅_大なり
 Inherits Office基準
  ''' <summary>
  ''' Casts the application held in the shared Office structure to the Access interop type, so the
  ''' Access members below work only when that structure holds an Access application.
  ''' </summary>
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
    m_Office基準ID = "フォーム_コントロール_幅_大なり"
    ' 判定 and 判定検査 read the parsed list by position in this order: 0 mode flag, 1 width, 2 control
    ' name, 3 form name.
    m_ArgmentsPattern判定 = "ByVal 大なり名 As Boolean, ByVal 幅 As Short, ByVal コントロール名 As String, ByVal フォーム名 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_備考 = ""
  End Sub
  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      ' The form is opened hidden first because Access lists only open forms in App.Forms.
      Call Access操作.フォームを開く(CType(ArrayList(3), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      ' Only the text "-1" selects the greater-than test. Any other value selects less-than, so an
      ' equal width fails in both modes.
      If ArrayList(0) = "-1" Then
        ' For example, a control width of 1440 against an argument of 1000 in "-1" mode returns
        ' True.
        Return App.Forms(ArrayList(3)).Controls(ArrayList(2)).Width > ArrayList(1)
      Else
        Return App.Forms(ArrayList(3)).Controls(ArrayList(2)).Width < ArrayList(1)
      End If
    Catch ex As System.Exception
      ' A missing form or control, bad arguments or a failed open all give False instead of
      ' raising.
      Return False
    End Try
  End Function
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Call Access操作.フォームを開く(CType(ArrayList(3), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      ' The control's current width is passed as text, so the check output shows the value the
      ' comparison would use.
      Return Get判定検査(Argments, CType(App.Forms(ArrayList(3)).Controls(ArrayList(2)).Width, String))
    Catch exception As System.Exception
      ' On failure the exception message takes the width's place.
      Return Get判定検査(Argments, exception.Message)
    End Try
  End Function
End Class
End Namespace
