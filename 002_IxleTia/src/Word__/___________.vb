' Two independent checks on the active Word document. One compares the active pane's SeekView with
' a given WdSeekView value, and the other checks a protection password by trying to remove the
' protection.
Imports Dalrorio
Imports Microsoft.Office.Interop

Namespace Word基準
Public Class 印刷レイアウト_ビュー : Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "印刷レイアウト_ビュー"
        m_ArgmentsPattern判定 = "ByVal ビュー As Word.WdSeekView"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim As1 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' SeekView tells which part of the document the pane is editing, such as the main text
            ' or a header.
            Return App.ActiveWindow.ActivePane.View.SeekView = As1(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim As1 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Converting the enum to String with CType yields its numeric value, so the inspection
            ' text is a number rather than a member name.
            Return Get判定検査(Argments, CType(App.ActiveWindow.ActivePane.View.SeekView, String))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class

''' <summary>
''' アクティブ文書へのパスワードを用いた書き込み制限 
''' </summary>
Public Class 文書の保護_パスワード2 : Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "文書の保護_パスワード2"
        m_ArgmentsPattern判定 = "ByVal パスワード As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim As1 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The password is confirmed only by Unprotect succeeding; a wrong password raises an
            ' error and the check returns False. A passing check therefore leaves the document
            ' unprotected.
            App.ActiveDocument.Unprotect(As1(0))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        ' Inspection reports no actual value and does not touch the document, so it leaves the
        ' protection state as it is.
        Return Get判定検査(Argments, "")
    End Function

    Protected ReadOnly Property App As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
End Namespace
