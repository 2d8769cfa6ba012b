' Builds paths for versioned manual files. Each file is named "prefix.version.ext" and lives in a
' local subfolder per マニュアル区分, which is created on demand. The current version is the highest
' number parsed from existing .docx files that share the prefix, and the Word and PDF path
' properties both build on it.
Namespace psService
Partial Public Class マニュアル

    Public ReadOnly Property マニュアルクラウドパス As String
        Get
            Return マニュアルManager.マニュアルクラウドフォルダパス & "/" & ファイル名
        End Get
    End Property


    Public ReadOnly Property マニュアルサブフォルダパス As String
        Get
            ' With no root folder, "" is returned and no directory is created.
            If マニュアルManager.マニュアルフォルダパス = "" Then Return ""
            Dim res As String = マニュアルManager.マニュアルフォルダパス & "\" & マニュアル区分
            ' Reading this property creates the subfolder as a side effect.
            If Not IO.Directory.Exists(res) Then IO.Directory.CreateDirectory(res)
            Return res
        End Get
    End Property
    Public ReadOnly Property 最新WordDocument As String
        Get
            ' prefix is the text before the first dot, so "Guide.docx" gives "Guide" and a path
            ' such as "…\Guide.3.docx".
            Dim prefix As String = Me.ファイル名.Split(".")(0)
            Return マニュアルサブフォルダパス & "\" & prefix & "." & Me.最新Version & ".docx"
        End Get
    End Property
    Public ReadOnly Property 最新PDFDocument As String
        Get
            Dim prefix As String = Me.ファイル名.Split(".")(0)
            Return マニュアルサブフォルダパス & "\" & prefix & "." & Me.最新Version & ".pdf"
        End Get
    End Property

    Public ReadOnly Property 最新Version As Integer
        Get
            Dim prefix As String = Me.ファイル名.Split(".")(0)
            Dim highest As Integer
            Dim folder As String = マニュアルサブフォルダパス
            ' highest starts at 0, so an empty root or no matching files gives version 0.
            If folder = "" Then Return highest
            For Each file In IO.Directory.GetFiles(folder)
                Dim ex As String = IO.Path.GetExtension(file)
                If ex = ".docx" Then
                    Dim filenameNoEx As String = IO.Path.GetFileNameWithoutExtension(file)
                    Dim fprefix As String = filenameNoEx.Split(".")(0)
                    ' Only files with this prefix are read; a missing or non-numeric second
                    ' dot-part is skipped.
                    Dim parts As String() = filenameNoEx.Split(".")
                    Dim version As Integer
                    ' Example: Guide.2.docx, Guide.10.docx and Guide.x.docx give 10.
                    If fprefix = prefix AndAlso parts.Length > 1 AndAlso Integer.TryParse(parts(1), version) Then
                        If version > highest Then
                            highest = version
                        End If
                    End If
                End If
            Next
            Return highest
        End Get
    End Property

    ''' <summary>
    ''' This default property reads everything from the manual argument, not from Me.
    ''' </summary>
    Default Public ReadOnly Property 最新ファイル(manual As マニュアル) As String
        Get
            Dim prefix As String = manual.ファイル名.Split(".")(0)
            Return manual.マニュアルサブフォルダパス & "\" & prefix & "." & manual.最新Version & ".docx"
        End Get
    End Property

    Public Function Get新バージョンWordDocument(ByVal newVersion As String) As String
        Dim prefix As String = Me.ファイル名.Split(".")(0)
        ' newVersion is inserted as given, without parsing.
        Return マニュアルサブフォルダパス & "\" & prefix & "." & newVersion & ".docx"
    End Function

End Class
End Namespace
