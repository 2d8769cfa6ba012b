''' <summary>
''' 苦手意識
''' </summary>
Public Class CAT苦手意識と能力

    ''' <summary>
    ''' Office区分
    ''' </summary>
    Public Property Office区分 As String

    ''' <summary>
    ''' 苦手意識
    ''' </summary>
    Public Property 苦手意識 As String

    ''' <summary>
    ''' 能力
    ''' </summary>
    Public Property 能力 As Double
    Public Overrides Function ToString() As System.String
        ' Tab-separated 区分, 苦手意識 and 能力 in that order, with no labels.
        Return Office区分 & vbTab & 苦手意識 & vbTab & 能力

    End Function

End Class
