Namespace Word基準
''' <summary>
''' Numbering is found by style name and list level; 番号書式 is the expected number format as a String.
''' </summary>
Public Class スタイル_段落番号_番号スタイル
    Inherits Office基準

    ''' <summary>
    ''' Sets the ID and the pattern: item 0 is a style name, item 1 is a list level and item 2 is
    ''' the expected number style.
    ''' </summary>
    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "スタイル_段落番号_番号スタイル"

        Me.m_ArgmentsPattern判定 = "ByVal スタイル名 As String, ByVal リストレベル As Integer, ByVal 番号書式 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

#Region "便利ツール"
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The lookups must succeed in turn: first the style's ListTemplate, then ListLevels at
            ' the given level, and only then is NumberStyle compared with item 2.
            Return (App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).ListTemplate.ListLevels(CInt(ArgmentsArray(1))).NumberStyle = ArgmentsArray(2))
        Catch ex As Exception
            ' A style that does not exist, a style with no list template or a level out of range
            ' each end in False.
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Reports the NumberStyle that was read, which Word gives as a numeric code, with the
            ' raw arguments.
            Return Get判定検査(Argments, App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).ListTemplate.ListLevels(CInt(ArgmentsArray(1))).NumberStyle)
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
