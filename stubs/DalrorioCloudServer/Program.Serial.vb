' The cloud-service replacement (see Program.vb): the serial-number and activation operations the staff serial tools
' (シリアルNO検索, シリアルNO発行, the online-buyer mail) call and Program.vb and Program.Licence.vb lack (Add認証, for the
' emergency activation, is there). They are a licence server's: each checks the account, then refuses with the
' LicenceRefused fault, as the licence operations of Program.vb do.
Imports System.ServiceModel
Imports DalrorioCloudServer.DalrorioCloudService

Partial Public Class CloudService
    <OperationContract> Public Function GetRangeシリアルByシリアル管理NO(NID As String, NPWD As String, シリアル管理NOFrom As Integer, シリアル管理NOTo As Integer) As シリアル()
        Throw ライセンス拒否(NID, NPWD)
    End Function
    <OperationContract> Public Function GetシリアルBy備考(NID As String, NPWD As String, 備考 As String) As シリアル()
        Throw ライセンス拒否(NID, NPWD)
    End Function
    <OperationContract> Public Function GetシリアルBy販売先ID(NID As String, NPWD As String, 販売先ID As Integer) As シリアル()
        Throw ライセンス拒否(NID, NPWD)
    End Function
    <OperationContract> Public Function GetRange認証ByシリアルNO(NID As String, NPWD As String, シリアルNO As String()) As 認証()
        Throw ライセンス拒否(NID, NPWD)
    End Function
    <OperationContract> Public Sub Updateシリアル(NID As String, NPWD As String, シリアル As シリアル)
        Throw ライセンス拒否(NID, NPWD)
    End Sub
    <OperationContract> Public Sub UpdateRangeシリアル(NID As String, NPWD As String, シリアル As シリアル())
        Throw ライセンス拒否(NID, NPWD)
    End Sub
    <OperationContract> Public Sub DeleteRangeシリアル(NID As String, NPWD As String, シリアル As シリアル())
        Throw ライセンス拒否(NID, NPWD)
    End Sub
    <OperationContract> Public Sub DeleteRange認証(NID As String, NPWD As String, 認証 As 認証())
        Throw ライセンス拒否(NID, NPWD)
    End Sub
    <OperationContract> Public Function Publishシリアル(NID As String, NPWD As String, 発行数 As Integer, シリアルNO桁数 As Integer, 製品ID As Integer, ライセンス数 As Integer, 販売先ID As Integer, 販売価格 As Integer, 備考 As String, クラウド As Boolean) As シリアル()
        Throw ライセンス拒否(NID, NPWD)
    End Function
    <OperationContract> Public Function PublishシリアルWithProductID(NID As String, NPWD As String, 発行数 As Integer, シリアルNO桁数 As Integer, 製品ID As Integer, ライセンス数 As Integer, 販売先ID As Integer, 販売価格 As Integer, 備考 As String, クラウド As Boolean, ProductID As String) As シリアル()
        Throw ライセンス拒否(NID, NPWD)
    End Function
End Class
