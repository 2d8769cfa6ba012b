' Checks a setting of the running PowerPoint application against arguments given as text. The
' constructor fills the inherited fields with an empty identifier and empty patterns. 判定 parses
' the arguments with m_ArgmentsPattern判定 and compares the first one with CommandBars(0).Visible.
' 判定検査 builds a report through Get判定検査. Both methods reach PowerPoint only through App.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
    Public Class KijyunModel
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = ""
            m_ArgmentsPattern判定 = ""
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        ''' <summary>
        ''' Any exception, whether from parsing or from reading the command bar, makes the result
        ''' False instead of propagating.
        ''' </summary>
        Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                判定 = (App.CommandBars(0).Visible = AL(0))

            Catch ex As Exception
                判定 = False
            End Try
        End Function

        ''' <summary>
        ''' The report gets an empty observed value on success; if GetArgments throws, the exception
        ''' message is passed in its place.
        ''' </summary>
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                判定検査 = Get判定検査(Argments, "")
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
