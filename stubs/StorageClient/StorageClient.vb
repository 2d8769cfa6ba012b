' Stand-in for the old Windows Azure StorageClient 1.x API (Microsoft.WindowsAzure.StorageClient.dll):
' only the types and members Dalrorio.exe and ValraDex.exe call, each handing on to WindowsAzure.Storage 9.3.3.
Imports System.IO
Imports SA = Microsoft.WindowsAzure.Storage
Imports SB = Microsoft.WindowsAzure.Storage.Blob

Namespace Microsoft.WindowsAzure

    Public Class StorageCredentialsAccountAndKey
        Friend ReadOnly Inner As SA.Auth.StorageCredentials
        Public Sub New(accountName As String, key As String)
            Inner = New SA.Auth.StorageCredentials(accountName, key)
        End Sub
    End Class

    Public Class CloudStorageAccount
        Private ReadOnly Inner As SA.CloudStorageAccount
        Public Sub New(storageCredentials As StorageCredentialsAccountAndKey, blobEndpoint As Uri, queueEndpoint As Uri, tableEndpoint As Uri)
            Inner = New SA.CloudStorageAccount(storageCredentials.Inner, blobEndpoint, queueEndpoint, tableEndpoint, Nothing)
        End Sub
        Public Function CreateCloudBlobClient() As StorageClient.CloudBlobClient
            Return New StorageClient.CloudBlobClient(Inner.CreateCloudBlobClient())
        End Function
    End Class

End Namespace

Namespace Microsoft.WindowsAzure.StorageClient

    Public Enum BlobListingDetails
        None = 0
    End Enum

    Public Enum StorageErrorCode
        None = 0
        ResourceNotFound = 6
    End Enum

    Public Class StorageClientException
        Inherits Exception
        Public ReadOnly Property ErrorCode As StorageErrorCode
        Friend Sub New(e As SA.StorageException)
            MyBase.New(e.Message, e)
            ' Only a 404 status sets ErrorCode here, to ResourceNotFound. Every other service
            ' error leaves it None, whereas the 1.x library set a distinct code for each error it
            ' recognized.
            If e.RequestInformation?.HttpStatusCode = 404 Then ErrorCode = StorageErrorCode.ResourceNotFound
        End Sub
        ' Runs one call of WindowsAzure.Storage and throws its service errors as 1.x did.
        Friend Shared Function Run(Of T)(f As Func(Of T)) As T
            Try
                Return f()
            Catch e As SA.StorageException
                Throw New StorageClientException(e)
            End Try
        End Function
        Friend Shared Sub Run(a As Action)
            Run(Function()
                    a()
                    Return 0
                End Function)
        End Sub
    End Class

    Public Class BlobRequestOptions
        Public Property BlobListingDetails As BlobListingDetails
        Public Property UseFlatBlobListing As Boolean
    End Class

    Public Interface IListBlobItem
    End Interface

    Public Class CloudBlobClient
        Private ReadOnly Inner As SB.CloudBlobClient
        Friend Sub New(inner As SB.CloudBlobClient)
            Me.Inner = inner
        End Sub
        Public Function GetContainerReference(containerAddress As String) As CloudBlobContainer
            Return New CloudBlobContainer(Inner.GetContainerReference(containerAddress))
        End Function
        ' blobAddress is "container/blob".
        Public Function GetBlockBlobReference(blobAddress As String) As CloudBlockBlob
            Dim i = blobAddress.IndexOf("/"c)
            Return New CloudBlockBlob(Inner.GetContainerReference(blobAddress.Substring(0, i)).GetBlockBlobReference(blobAddress.Substring(i + 1)))
        End Function
    End Class

    Public Class CloudBlobContainer
        Private ReadOnly Inner As SB.CloudBlobContainer
        Friend Sub New(inner As SB.CloudBlobContainer)
            Me.Inner = inner
        End Sub
        Public Function CreateIfNotExist() As Boolean
            Return StorageClientException.Run(Function() Inner.CreateIfNotExists())
        End Function
        Public Iterator Function ListBlobs(options As BlobRequestOptions) As IEnumerable(Of IListBlobItem)
            ' The whole listing is read before the first item is yielded. Items that are neither
            ' blobs nor block blobs, such as the directories of a listing that is not flat, are
            ' dropped here, whereas 1.x returned them as CloudBlobDirectory items.
            For Each item In StorageClientException.Run(Function() Inner.ListBlobs(Nothing, options.UseFlatBlobListing, CType(options.BlobListingDetails, SB.BlobListingDetails)).ToList())
                If TypeOf item Is SB.CloudBlockBlob Then
                    Yield New CloudBlockBlob(DirectCast(item, SB.CloudBlockBlob))
                ElseIf TypeOf item Is SB.CloudBlob Then
                    Yield New CloudBlob(DirectCast(item, SB.CloudBlob))
                End If
            Next
        End Function
    End Class

    Public Class CloudBlob
        Implements IListBlobItem
        Protected ReadOnly Inner As SB.CloudBlob
        Friend Sub New(inner As SB.CloudBlob)
            Me.Inner = inner
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return Inner.Name
            End Get
        End Property
        Public Sub UploadFile(fileName As String)
            StorageClientException.Run(Sub() DirectCast(Inner, SB.ICloudBlob).UploadFromFile(fileName))
        End Sub
        Public Sub UploadFromStream(source As Stream)
            StorageClientException.Run(Sub() DirectCast(Inner, SB.ICloudBlob).UploadFromStream(source))
        End Sub
        Public Sub DownloadToFile(fileName As String)
            StorageClientException.Run(Sub() Inner.DownloadToFile(fileName, FileMode.Create))
        End Sub
        Public Sub DownloadToStream(target As Stream)
            StorageClientException.Run(Sub() Inner.DownloadToStream(target))
        End Sub
        Public Function DeleteIfExists() As Boolean
            Return StorageClientException.Run(Function() Inner.DeleteIfExists())
        End Function
        Public Sub FetchAttributes()
            StorageClientException.Run(Sub() Inner.FetchAttributes())
        End Sub
    End Class

    Public Class CloudBlockBlob
        Inherits CloudBlob
        Friend Sub New(inner As SB.CloudBlockBlob)
            MyBase.New(inner)
        End Sub
    End Class

End Namespace
