' Reads a space-separated XML attribute, takes its second token as an integer and passes only when
' that number is below a given limit. 判定 returns the comparison, while 判定検査 reports the extracted
' integer rather than the raw attribute.
Namespace PowerPoint基準
        Public Class Xml判定_囲み_角丸
            Inherits Office基準
            Sub New(ByVal Office構造 As PowerPoint構造)
                MyBase.New(Office構造)
                m_Office基準ID = "Xml判定_囲み_角丸"
                m_ArgmentsPattern判定 = "ByVal XmlFile As String, ByVal XPath As String, ByVal Name As String, ByVal Value As Integer"
                m_ArgmentsPatternSetup = ""
                m_ArgmentsPatternRemove = ""
                m_備考 = ""
                m_Xml判定かどうか = True
            End Sub
            Public Overrides Function 判定(ByVal Argments As String) As Boolean
                Try
                    Dim argment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                    Dim vAttValue As String = Dalrorio.Xml判定_GetAttributeValue(argment(0), argment(1), argment(2))
                    ' The attribute is split on single spaces, and the second token is converted
                    ' implicitly to Integer, so "val 5000" gives 5000. Fewer than two tokens, or a
                    ' non-numeric token, throws and so returns False.
                    Dim vValue As Integer = vAttValue.Split(" ")(1)
                    ' The test is strictly less than, so with a limit of "5000" the value 5000
                    ' fails and 4999 passes.
                    Return vValue < Integer.Parse(argment(3))
                Catch ex As Exception
                    Return False
                End Try
            End Function

            Public Overrides Function 判定検査(ByVal Argments As String) As String
                Try
                    Dim argment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                    Dim vAttValue As String = Dalrorio.Xml判定_GetAttributeValue(argment(0), argment(1), argment(2))
                    Dim vValue As Integer = vAttValue.Split(" ")(1)
                    ' Reports the parsed number, so a malformed attribute appears as the exception
                    ' message instead.
                    Return Get判定検査(Argments, vValue)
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
