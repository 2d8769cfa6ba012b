' Checks whether the active Word document's character count equals an expected number. The
' constructor records the check's identifier and its argument pattern. 判定 parses the argument
' string against that pattern and compares the two values. 判定検査 reports the actual count through
' Get判定検査, and both methods reach Word through the App property.
Namespace Word基準
Public Class 文書_文字数
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "文書_文字数"

        Me.m_ArgmentsPattern判定 = "ByVal 文字数 As Integer"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
    End Sub

#Region "実装"

    Public Overrides Function 判定(Argments As [String]) As [Boolean]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Any failure, such as no document being open, is caught and yields False instead of
            ' propagating.
            Return Me.App.ActiveDocument.Characters.Count = ArgmentArray(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As [String]) As [String]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, Me.App.ActiveDocument.Characters.Count)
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
