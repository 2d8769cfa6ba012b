''' <summary>
''' Holds a blob's container URL and name together with a local folder and file name.
''' </summary>
Public Class BlobAndFile

	Public Property containerUrl As String
	Public Property blobName As String
	Public Property localFolder As String
	Public Property localFileName As String

End Class
