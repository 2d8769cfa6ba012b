' Records whether a command-bar button's Click handler has run and reports it. EventCtrl1_Click
' stores a marker string in m_ブラウザでプレビューの結果. 判定 returns True only when that marker is present, and
' 判定検査 reports the stored string. Neither method reads its arguments.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class ブラウザでプレビュー
    Inherits Office基準

    Private Ctrl1 As Microsoft.Office.Core.CommandBarButton
    ''' <summary>
    ''' This stays Nothing until the click handler runs. It is assigned nowhere else in this class,
    ''' so once set, 判定 keeps returning True for the life of the instance.
    ''' </summary>
    Private m_ブラウザでプレビューの結果 As String

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "ブラウザでプレビュー"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            If m_ブラウザでプレビューの結果 = "ブラウザでプレビュー" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Return Get判定検査(Argments, m_ブラウザでプレビューの結果)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The signature matches CommandBarButton's Click event. Setting the marker is its only effect,
    ''' and CancelDefault is left untouched, so the button's built-in action still runs.
    ''' </summary>
    Private Sub EventCtrl1_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean)
        m_ブラウザでプレビューの結果 = "ブラウザでプレビュー"
    End Sub

    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return DirectCast(m_Office構造.App, Microsoft.Office.Interop.Word.Application)
        End Get
    End Property
End Class
End Namespace
