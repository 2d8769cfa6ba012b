' Stand-in for Office (no Office on these machines): Word's mail merge (Document.MailMerge) and the running Word.
' OpenDataSource reads a delimited text data source as Word does a CSV file (first line: the field names; Shift_JIS
' unless the file starts with a byte-order mark); MailMerge.Fields.Add puts a merge field, shown as «name», at a range of
' the main document; Execute makes a new document holding the main text once per record, each merge field replaced by
' the record's value, the copies separated by a section break (Chr(12)). Nothing is printed.
Imports Microsoft.VisualBasic.FileIO

Namespace Microsoft.Office.Interop.Word
    Partial Public Class Application
        ''' <summary>The Word last started (as Access.Application.Running), for GetObject(Class:="Word.Application").</summary>
        Public Shared Property Running As Application
        Public Sub New()
            Running = Me
        End Sub
    End Class

    Partial Public Class Document
        Private m_MailMerge As MailMerge
        Public ReadOnly Property MailMerge As MailMerge
            Get
                If m_MailMerge Is Nothing Then m_MailMerge = New MailMerge(Me)
                Return m_MailMerge
            End Get
        End Property
    End Class

    Public Enum WdMailMergeMainDocType
        wdNotAMergeDocument = -1
        wdFormLetters = 0
    End Enum

    Public Enum WdMailMergeDestination
        wdSendToNewDocument = 0
        wdSendToPrinter = 1
    End Enum

    Public Class MailMerge
        Private ReadOnly Doc As Document
        Public Property MainDocumentType As WdMailMergeMainDocType = WdMailMergeMainDocType.wdNotAMergeDocument
        Public Property Destination As WdMailMergeDestination = WdMailMergeDestination.wdSendToNewDocument
        Public ReadOnly Property DataSource As New MailMergeDataSource
        Public ReadOnly Property Fields As MailMergeFields
        Friend Sub New(doc As Document)
            Me.Doc = doc
            Fields = New MailMergeFields(doc)
        End Sub

        Public Sub OpenDataSource(Name As String, Optional Format As Object = Nothing, Optional ConfirmConversions As Object = Nothing, Optional [ReadOnly] As Object = Nothing,
                                  Optional LinkToSource As Object = Nothing, Optional AddToRecentFiles As Object = Nothing)
            Using p As New TextFieldParser(Name, System.Text.Encoding.GetEncoding("Shift_JIS"), True)
                p.SetDelimiters(",")
                p.HasFieldsEnclosedInQuotes = True
                Dim names = p.ReadFields()
                DataSource.FieldNames.List.Clear()
                DataSource.FieldNames.List.AddRange(names.Select(Function(n) New MailMergeFieldName With {.Name = n}))
                DataSource.Records.Clear()
                While Not p.EndOfData
                    DataSource.Records.Add(p.ReadFields())
                End While
            End Using
            DataSource.Name = Name
        End Sub

        ''' <summary>The merged document (one copy of the main text per record) becomes the active document.</summary>
        Public Sub Execute(Optional Pause As Object = Nothing)
            Dim main = Doc.Content.Text
            Dim names = DataSource.FieldNames.List.Select(Function(f) f.Name).ToArray
            Dim copies = DataSource.Records.Select(Function(values)
                                                       Dim t = main
                                                       For i = 0 To names.Length - 1
                                                           t = t.Replace("«" & names(i) & "»", If(i < values.Length, values(i), ""))
                                                       Next
                                                       Return t
                                                   End Function)
            Dim merged = Doc.App.Documents.Add()
            merged.Content.Text = String.Join(Chr(12), copies)
        End Sub
    End Class

    Public Class MailMergeDataSource
        Public Property Name As String = ""
        Public ReadOnly Property FieldNames As New Items(Of MailMergeFieldName)
        Friend ReadOnly Records As New List(Of String())
        Public ReadOnly Property RecordCount As Integer
            Get
                Return Records.Count
            End Get
        End Property
    End Class

    Public Class MailMergeFieldName
        Public Property Name As String
    End Class

    Public Class MailMergeField
        Public ReadOnly Property Code As Range
        Friend Sub New(code As Range)
            Me.Code = code
        End Sub
    End Class

    Public Class MailMergeFields
        Inherits Items(Of MailMergeField)
        Private ReadOnly Doc As Document
        Friend Sub New(doc As Document)
            Me.Doc = doc
        End Sub
        ''' <summary>The range becomes the field («Name»), a MERGEFIELD among the document's fields.</summary>
        Public Overloads Function Add(Range As Range, Name As String) As MailMergeField
            Range.Text = "«" & Name & "»"
            Doc.Fields.Add(Range, CType(59, WdFieldType), "MERGEFIELD " & Name) ' 59: wdFieldMergeField
            Return MyBase.Add(New MailMergeField(Range))
        End Function
    End Class
End Namespace
