' Checks the default view of a form embedded in a subform control. Both methods parse three
' arguments, open the parent form hidden, then reach the inner form through the named control's
' form property. 判定 compares DefaultView with the expected value, or returns False on any failure.
' 判定検査 passes the view, or the exception's message, to Get判定検査.
Imports System.Collections

Namespace Access基準
''' <summary>
'''   フォームのサブフォームの既定のビューの判定を行う。
''' </summary>
Public Class フォーム_サブフォーム_既定のビュー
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
    m_Office基準ID = "フォーム_サブフォーム_既定のビュー"
    ' Index 0 is the expected view, index 1 the subform control name and index 2 the parent form
    ' name.
    m_ArgmentsPattern判定 = "ByVal ビュー As Byte, ByVal サブフォーム名 As String, ByVal フォーム名 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_備考 = ""
  End Sub
  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      ' Only the parent form is opened, and the subform is reached through it rather than through
      ' the Forms collection.
      Call Access操作.フォームを開く(CType(ArrayList(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      ' If the named control is not a subform control, reading form throws and the Catch returns
      ' False.
      Return App.Forms(ArrayList(2)).Controls(ArrayList(1)).form.DefaultView = ArrayList(0)
    Catch ex As System.Exception
      Return False
    End Try
  End Function
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Call Access操作.フォームを開く(CType(ArrayList(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      Return Get判定検査(Argments, CType(App.Forms(ArrayList(2)).Controls(ArrayList(1)).form.DefaultView, String))
    Catch exception As System.Exception
      Return Get判定検査(Argments, exception.Message)
    End Try
  End Function
End Class
End Namespace
