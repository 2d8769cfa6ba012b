' Checks how many controls a form holds against an expected number. Each method parses the
' arguments, opens the form hidden so that it appears in App.Forms, and reads Controls.Count. 判定
' returns the equality, or False on any failure. 判定検査 passes the count, or the exception's
' message, to Get判定検査.
Imports System.Collections

Namespace Access基準
''' <summary>
'''   フォームコントロールの数の判定を行う。
''' </summary>
Public Class フォーム_コントロール_数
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
    m_Office基準ID = "フォーム_コントロール_数"
    ' The expected count comes first at index 0, and the form name is at index 1.
    m_ArgmentsPattern判定 = "ByVal 数 As Integer, ByVal フォーム名 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_備考 = ""
  End Sub
  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      ' Forms that are not open are absent from the Forms collection, so the form must be opened
      ' before it is counted.
      Call Access操作.フォームを開く(CType(ArrayList(1), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      ' Count covers everything in the form's Controls collection, so labels and other controls
      ' all add to it.
      Return App.Forms(ArrayList(1)).Controls.Count = ArrayList(0)
    Catch ex As System.Exception
      Return False
    End Try
  End Function
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Call Access操作.フォームを開く(CType(ArrayList(1), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      Return Get判定検査(Argments, CType(App.Forms(ArrayList(1)).Controls.Count, String))
    Catch exception As System.Exception
      Return Get判定検査(Argments, exception.Message)
    End Try
  End Function
End Class
End Namespace
