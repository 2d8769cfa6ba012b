' Reads a field of the active Word document by its position and tests its result text against a
' Like pattern, or reports that text for inspection.
Imports Dalrorio
Imports Microsoft.Office.Interop

Namespace Word基準
''' <summary>
''' 指定された番号のフィールドの結果が指定された文字列に一致するかどうか
''' </summary>
Public Class フィールド_結果_Like : Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "フィールド_結果_Like"
        m_ArgmentsPattern判定 = "ByVal フィールド番号 As Integer, ByVal 結果 As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim As1 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Word's Fields collection is indexed from 1. An index out of range, or an argument
            ' that will not convert to Integer, throws, and the check returns False.
            Return App.ActiveDocument.Fields(CType(As1(0), Integer)).Result.Text Like As1(1)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim As1 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Inspection shows the field's current result text, or the exception message when the
            ' field cannot be read.
            Return Get判定検査(Argments, App.ActiveDocument.Fields(CType(As1(0), Integer)).Result.Text)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
End Namespace
