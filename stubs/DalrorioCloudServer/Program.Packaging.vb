' The cloud service's DL-file operations (part of the small working replacement, see Program.vb): the setup
' builder registers an uploaded package as a file its product's buyers download (DLファイル: file name and
' 製品ID), lists and deletes them, in DLファイル.xml.
Imports System.ServiceModel
Imports DalrorioCloudServer.DalrorioCloudService

Partial Public Class CloudService

    <OperationContract> Public Function GetDLファイル(NID As String, NPWD As String) As DLファイル()
        ログイン(NID, NPWD)
        Return 読む(Of DLファイル)()
    End Function

    <OperationContract> Public Function AddDLファイル(NID As String, NPWD As String, DLファイル As DLファイル) As DLファイル
        Return 追加(NID, NPWD, {DLファイル})(0)
    End Function

    ' A DL file is the pair of its name and product.
    <OperationContract> Public Sub DeleteDLファイル(NID As String, NPWD As String, DLファイル As DLファイル)
        ログイン(NID, NPWD)
        書く(読む(Of DLファイル)().Where(Function(x) Not (x.DLファイル名 = DLファイル.DLファイル名 AndAlso x.製品ID = DLファイル.製品ID)).ToArray)
    End Sub
End Class
