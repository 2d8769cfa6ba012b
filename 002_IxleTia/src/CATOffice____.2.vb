''' <summary>
''' CAT区分相関
''' </summary>
Public Class CATOffice区分相関
    ''' <summary>
    ''' Office区分
    ''' </summary>
    Public Property Office区分 As String
    Public Property Word As Double

    Public Property Excel As Double

    Public Property PowerPoint As Double

    Public Overrides Function ToString() As System.String
        ' Tab-separated: 区分 first, then the Word, Excel and PowerPoint values, each with a label.
        Return Office区分 & vbTab & "Word：" & Word & vbTab & "Excel：" & Excel & vbTab & "PowerPoint：" & PowerPoint
    End Function

End Class
