' Checks whether a publish object of the active presentation includes speaker notes. It compares
' that object's SpeakerNotes MsoTriState with the expected state. The argument text holds the
' expected state first and the publish object number second. 判定 returns the match, and 判定検査
' reports the current state as an Integer.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
Public Class Webページとして保存_発表者用ノート
    Inherits Office基準

    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "Webページとして保存_発表者用ノート"
        m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, Optional ByVal 発行番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    ''' <summary>
    ''' AL(1) selects the publish object and AL(0) is the expected state. A bad index or a failed
    ''' read ends in the catch, which returns False.
    ''' </summary>
    Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定 = (App.ActivePresentation.PublishObjects(AL(1)).SpeakerNotes = AL(0))

        Catch ex As Exception
            判定 = False
        End Try
    End Function

    ''' <summary>
    ''' On failure the exception message replaces the state in the report.
    ''' </summary>
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定検査 = Get判定検査(Argments, CInt(App.ActivePresentation.PublishObjects(AL(1)).SpeakerNotes))
        Catch ex As Exception
            判定検査 = Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App As PowerPoint.Application
        Get
            App = m_Office構造.App
        End Get
    End Property
End Class
End Namespace
