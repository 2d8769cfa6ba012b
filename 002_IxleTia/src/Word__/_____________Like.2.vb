Imports System.IO.Compression
Imports Word = Microsoft.Office.Interop.Word
Namespace Word基準
    ''' <summary>
    ''' Overrides neither 判定 nor 判定検査, so the Office基準 versions apply. Setup and Remove take no
    ''' arguments here.
    ''' </summary>
    Public Class ハイパーリンク_リンク先_Like
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "ハイパーリンク_リンク先_Like"
            ' Item 0 is the 1-based hyperlink number and item 1 is the Like pattern tested against
            ' that link's Address.
            m_ArgmentsPattern判定 = "ByVal ハイパーリンク番号 As Integer, ByVal 先アドレス As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Like treats ? and # as wildcards, so a literal question mark in an address must
                ' be written [?] in the pattern; "*.docx" matches an address of "report.docx".
                Return (App.ActiveDocument.Hyperlinks(CInt(ArgmentsArray(0))).Address Like ArgmentsArray(1))
            Catch ex As Exception
                ' Any error yields False, including a link number outside 1 to the collection
                ' count.
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The actual Address is reported so the expected pattern can be checked against
                ' it, or the exception message if the lookup fails.
                Return Get判定検査(Argments, App.ActiveDocument.Hyperlinks(CInt(ArgmentsArray(0))).Address)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Word.Application
            Get
                Return Me.m_Office構造.App
            End Get
        End Property
    End Class
End Namespace
