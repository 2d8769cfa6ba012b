' Checks an XML attribute value against a VB Like pattern. Both methods read the attribute through
' Dalrorio.Xml判定_GetAttributeValue, using the file, XPath and attribute-name arguments. 判定 returns
' the match result, and 判定検査 passes the raw value, or the error text, to Get判定検査.
Namespace Word基準
    Public Class Xml判定_Like
        Inherits Office基準

        Public Sub New(Office構造 As Word構造)
            MyBase.New(Office構造)
            m_Office基準ID = "Xml判定_Like"
            m_ArgmentsPattern判定 = "ByVal XmlFile As String, ByVal XPath As String, ByVal Name As String, ByVal Value As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
            ' Marks this criterion as an XML-based check.
            m_Xml判定かどうか = True
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim AttributeValue As String = Dalrorio.Xml判定_GetAttributeValue(Parts(0), Parts(1), Parts(2))
                ' Like uses VB wildcards: for example, the value Heading1 matches the pattern
                ' Heading* but not Head?, because ? stands for exactly one character.
                Return AttributeValue Like Parts(3)
            Catch ex As Exception
                ' Any exception counts as a non-match rather than propagating to the caller.
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim AttributeValue As String = Dalrorio.Xml判定_GetAttributeValue(Parts(0), Parts(1), Parts(2))
                Return Get判定検査(Argments, AttributeValue)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

End Namespace
