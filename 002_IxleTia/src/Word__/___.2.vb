Namespace Word基準
''' <summary>
''' Text of the watermark (a WordArt shape in the section's primary header).
''' </summary>
Public Class 透かし
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "透かし"
        ' The pattern names three arguments in order (section number, shape number, expected
        ' string), which both checks read as ArgmentsArray items 0, 1 and 2.
        m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 図形番号 As Integer, ByVal 文字列 As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Compares the WordArt text of the given shape in that section's primary header with
            ' the expected string; an out-of-range index or a shape without text effects lands in
            ' the Catch.
            Return (App.ActiveDocument.Sections(CInt(ArgmentsArray(0))).Headers(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes(CInt(ArgmentsArray(1))).TextEffect.Text = ArgmentsArray(2))
        Catch ex As Exception
            ' A parse or lookup failure counts as a mismatch rather than an error.
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Follows the same path as 判定 but hands the actual text to Get判定検査 instead of
            ' comparing it.
            Return Get判定検査(Argments, App.ActiveDocument.Sections(CInt(ArgmentsArray(0))).Headers(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes(CInt(ArgmentsArray(1))).TextEffect.Text)
        Catch ex As Exception
            ' On failure the exception message takes the place of the text.
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Both checks read the active document of the application held in the Office構造 given to the
    ''' constructor.
    ''' </summary>
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
End Namespace
