' Checks whether an Access form's default view equals an expected value. 判定 and 判定検査 follow the
' same path. Each parses the argument string against m_ArgmentsPattern判定, opens the named form
' hidden through Access操作, then reads DefaultView from App.Forms. 判定 reduces the comparison to
' True or False, and any failure gives False. 判定検査 instead hands the value it read, or the
' exception's message, to Get判定検査 along with the raw arguments.
Imports System.Collections

Namespace Access基準
''' <summary>
'''   フォームの既定のビューの判定を行う。
''' </summary>
Public Class フォーム_既定のビュー
 Inherits Office基準
  Protected ReadOnly Property App() As Microsoft.Office.Interop.Access.Application
    Get
      ' If the shared application object is not an Access Application this cast throws, and the
      ' Try blocks below turn that into False or an exception message.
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
    m_Office基準ID = "フォーム_既定のビュー"
    ' The pattern fixes the order the methods rely on: index 0 is the expected view and index 1 is
    ' the form name.
    m_ArgmentsPattern判定 = "ByVal ビュー As Byte, ByVal フォーム名 As String"
    m_ArgmentsPatternSetup = ""
    m_ArgmentsPatternRemove = ""
    m_備考 = ""
  End Sub
  Public Overrides Function 判定(ByVal Argments As String) As Boolean
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      ' The form is opened before it is read because Access's Forms collection holds only open
      ' forms, and acHidden keeps it off screen.
      Call Access操作.フォームを開く(CType(ArrayList(1), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      Return App.Forms(ArrayList(1)).DefaultView = ArrayList(0)
    Catch ex As System.Exception
      Return False
    End Try
  End Function
  Public Overrides Function 判定検査(ByVal Argments As String) As String
    Try
      Dim ArrayList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
      Call Access操作.フォームを開く(CType(ArrayList(1), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
      Return Get判定検査(Argments, CType(App.Forms(ArrayList(1)).DefaultView, String))
    Catch exception As System.Exception
      Return Get判定検査(Argments, exception.Message)
    End Try
  End Function
End Class
End Namespace
