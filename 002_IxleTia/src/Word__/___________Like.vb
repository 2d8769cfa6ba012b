Namespace Word基準
''' <summary>
''' Argument pattern takes a bookmark number, then the expected text as a String, in that order.
''' </summary>
Public Class ブックマーク_文字列_Like
    Inherits Office基準

    ''' <summary>
    ''' Sets the ID and the pattern: item 0 is the bookmark's position and item 1 is a Like pattern
    ''' for the bookmarked text.
    ''' </summary>
    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "ブックマーク_文字列_Like"

        Me.m_ArgmentsPattern判定 = "ByVal ブックマーク番号 As Integer, ByVal 文字列 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

#Region "便利ツール"
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The Like operator applies item 1 as a pattern in which * matches any run, ? matches
            ' one character and # matches one digit, so 請求* matches the text 請求書.
            Return (App.ActiveDocument.Bookmarks(CInt(ArgmentsArray(0))).Range.Text Like ArgmentsArray(1))
        Catch ex As Exception
            ' A lookup or parse failure returns False and is not raised.
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Reports the bookmark's full text, not the result of the pattern match, with the raw
            ' arguments.
            Return Get判定検査(Argments, App.ActiveDocument.Bookmarks(CInt(ArgmentsArray(0))).Range.Text)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

#End Region

End Class
End Namespace
