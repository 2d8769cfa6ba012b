' Checks the space after a given paragraph of the active document. The paragraph is chosen by its
' 1-based position in the Paragraphs collection. Its SpaceAfter, in points, is compared with the
' expected 間隔, while 判定検査 reports the actual spacing instead.
Namespace Word基準
Public Class 段落書式_段落後の間隔
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "段落書式_段落後の間隔"
        Me.m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal 間隔 As Single"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

#Region "実装"

    Public Overrides Function 判定(Argments As [String]) As [Boolean]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            ' A paragraph number beyond the document's paragraph count throws, and the catch turns
            ' that into False. An 間隔 of 12 checks for 12 pt of spacing after the paragraph.
            Return Me.App.ActiveDocument.Paragraphs(ArgmentArray(0)).Range.ParagraphFormat.SpaceAfter = ArgmentArray(1)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As [String]) As [String]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, Me.App.ActiveDocument.Paragraphs(ArgmentArray(0)).Range.ParagraphFormat.SpaceAfter)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

#End Region


#Region "便利ツール"
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

#End Region

End Class
End Namespace
