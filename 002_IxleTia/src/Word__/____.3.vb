' Two criteria that inspect the list formatting of one paragraph of the active Word document,
' chosen by its paragraph number. The first compares the paragraph's visible list label with a
' Like pattern. The second compares its list level number with an integer. In both, 判定 returns the
' comparison, and 判定検査 reports the actual value, or the exception message, through Get判定検査.
Namespace Word基準
    Public Class 段落書式_リスト文字列_Like
        Inherits Office基準

        Public Sub New(Office構造 As IxleTia.Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "段落書式_リスト文字列_Like"
            m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal リスト文字列 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Paragraphs is one-based, so 1 means the first paragraph, and 0 or a number past
                ' the end throws and yields False. ListString is the rendered label such as 1. or
                ' (a), so the pattern #. matches 1. through 9. but not 10.
                Return App.ActiveDocument.Paragraphs(Parts.Item(0)).Range.ListFormat.ListString Like Parts.Item(1)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(Parts.Item(0)).Range.ListFormat.ListString)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Compares the list level of the selected paragraph with an expected level.
    ''' </summary>
    Public Class 段落書式_リストレベル
        Inherits Office基準

        Public Sub New(Office構造 As IxleTia.Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "段落書式_リストレベル"
            m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal リストレベル As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The level is compared as an integer, so an expected 2 matches only a paragraph
                ' at the second list level.
                Return If(App.ActiveDocument.Paragraphs(Parts.Item(0)).Range.ListFormat.ListLevelNumber = Parts.Item(1), True, False)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(Parts.Item(0)).Range.ListFormat.ListLevelNumber)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

End Namespace
