Imports Microsoft.WindowsAzure.Storage.Blob

''' <summary>
''' ValraDex's blob downloads against the local blob server (stubs/azurite, started before the tests),
''' through the StorageClient stand-in and the DalrorioStorage* settings of ValraDex's App.config.
''' The blobs are put up the way the publisher does: into a container open to anonymous reads.
''' </summary>
Public Class BlobTests

    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "ValraDexBlob" & Guid.NewGuid().ToString("N"))

    Private Function Put(containerName As String, text As String) As String
        Dim account As New Microsoft.WindowsAzure.Storage.CloudStorageAccount(New Microsoft.WindowsAzure.Storage.Auth.StorageCredentials(DalrorioStorageAccountName, DalrorioStorageAccessKey), New Uri(blobUrl), Nothing, Nothing, Nothing)
        Dim c = account.CreateCloudBlobClient().GetContainerReference(containerName)
        c.CreateIfNotExists()
        c.SetPermissions(New BlobContainerPermissions With {.PublicAccess = BlobContainerPublicAccessType.Blob})
        Dim name = "テスト " & Guid.NewGuid().ToString("N") & ".txt"
        c.GetBlockBlobReference(name).UploadText(text)
        Directory.CreateDirectory(dir)
        Return name
    End Function

    <Fact>
    Public Sub プログラムファイルを匿名でダウンロード()
        Dim name = Put("programfiles", "プログラム")
        Dim baf As New BlobAndFile With {.containerUrl = blobUrl + "programfiles", .blobName = name, .localFolder = dir, .localFileName = name}
        Assert.True(DownloadFileFromBlobAsync({baf}))
        Assert.Equal("プログラム", File.ReadAllText(dir + "\" + name))
    End Sub

    <Fact>
    Public Sub 科目データをダウンロード_無いブロブは例外()
        Dim name = Put("resource", "科目データ")
        DownloadFileFromBlob("resource", name, IO.Path.Combine(dir, "a.txt"))
        Assert.Equal("科目データ", File.ReadAllText(IO.Path.Combine(dir, "a.txt")))

        Dim ex = Assert.Throws(Of Microsoft.WindowsAzure.StorageClient.StorageClientException)(Sub() DownloadFileFromBlob("resource", "無い" & name, IO.Path.Combine(dir, "b.txt")))
        Assert.Equal(Microsoft.WindowsAzure.StorageClient.StorageErrorCode.ResourceNotFound, ex.ErrorCode)
        Assert.False(File.Exists(IO.Path.Combine(dir, "b.txt")))
    End Sub

End Class
