' Compares the HTML version used when the active presentation is saved as a web page with an
' expected PpHTMLVersion value given as text. 判定 returns whether the two match. 判定検査 passes the
' current version, or an error message, to Get判定検査. Both methods parse with m_ArgmentsPattern判定
' and read WebOptions through App.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
Public Class Webページとして保存_Webオプション_HTMLヴァージョン
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "Webページとして保存_Webオプション_HTMLヴァージョン"
            m_ArgmentsPattern判定 = "ByVal HTMLヴァージョン As PpHTMLVersion"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        ''' <summary>
        ''' With no open presentation, an unparsable argument or any COM error, the catch returns
        ''' False.
        ''' </summary>
        Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                判定 = (App.ActivePresentation.WebOptions.HTMLVersion = AL(0))

            Catch ex As Exception
                判定 = False
            End Try
        End Function

        ''' <summary>
        ''' CInt turns the enum into its numeric value, so the report shows a number and not a
        ''' member name.
        ''' </summary>
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                判定検査 = Get判定検査(Argments, CInt(App.ActivePresentation.WebOptions.HTMLVersion))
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
