' Checks an XML attribute against a VB Like wildcard pattern as one named criterion. The
' constructor records the criterion ID and its four-string argument pattern. 判定 parses the
' caller's argument string with that pattern, fetches the attribute and returns whether it
' matches. 判定検査 repeats the lookup and passes the raw value to Get判定検査 for display.
Namespace PowerPoint基準
        ''' <summary>
        ''' Compares one attribute value read from an XML file against a VB Like pattern; the XML
        ''' lookup is delegated to Dalrorio.Xml判定_GetAttributeValue.
        ''' </summary>
        Public Class Xml判定_Like
            Inherits Office基準
            Sub New(ByVal Office構造 As PowerPoint構造)
                MyBase.New(Office構造)
                m_Office基準ID = "Xml判定_Like"
                m_ArgmentsPattern判定 = "ByVal XmlFile As String, ByVal XPath As String, ByVal Name As String, ByVal Value As String"
                m_ArgmentsPatternSetup = ""
                m_ArgmentsPatternRemove = ""
                m_備考 = ""
                ' Among the classes here, only the two XML criteria set this flag, and the others
                ' leave it as inherited.
                m_Xml判定かどうか = True
            End Sub
            Public Overrides Function 判定(ByVal Argments As String) As Boolean
                Try
                    Dim argment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                    Dim vAttValue As String = Dalrorio.Xml判定_GetAttributeValue(argment(0), argment(1), argment(2))
                    ' Argument 3 is the pattern, so wildcards go in the caller's argument, not in
                    ' the XML. Any parse or lookup failure lands in the Catch and reads as False.
                    Return vAttValue Like argment(3)
                Catch ex As Exception
                    Return False
                End Try
            End Function

            Public Overrides Function 判定検査(ByVal Argments As String) As String
                Try
                    Dim argment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                    Dim vAttValue As String = Dalrorio.Xml判定_GetAttributeValue(argment(0), argment(1), argment(2))
                    Return Get判定検査(Argments, vAttValue)
                Catch ex As Exception
                    Return Get判定検査(Argments, ex.Message)
                End Try
            End Function
            Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
                Get
                    Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
                End Get
            End Property
        End Class
End Namespace
