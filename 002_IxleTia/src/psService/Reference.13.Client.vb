Namespace psService

    Partial Public Class カスタム科目
        ''' <summary>
        ''' Whether the course with this ID lists the subject in its コース科目 (comma-separated
        ''' 科目ID), looked up in psApp.コースc.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal コースID As Integer?) As Boolean
            Get
                Dim コース = psApp.コースc?.FirstOrDefault(Function(x) x.コースID = コースID)
                Return コース?.コース科目 IsNot Nothing AndAlso コース.コース科目.Split(","c).Contains(科目ID)
            End Get
        End Property
    End Class

    Partial Public Class 試験ログ
        ''' <summary>
        ''' Sends this test's result with the start-up survey answers as a スキルチェックアンケート,
        ''' repeating the call while ServiceClientRun asks for a retry.
        ''' </summary>
        Public Sub スキルチェックアンケートアップロード(ByVal 学年 As String, ByVal 文系理系 As String, ByVal 国立私立 As String)
            Dim アンケート As New スキルチェックアンケート With {
                .科目ID = 科目ID, .問題数 = 問題数, .正答数 = 正答数, .試験実施回数 = 試験実施回数,
                .試験実施時間_秒 = 試験実施時間_秒, .試験時間_分 = 試験時間_分, .試験終了区分 = 試験終了区分,
                .試験開始時間 = 試験開始時間, .試験終了時間 = 試験終了時間, .試験詳細ログ = 試験詳細ログ,
                .学年 = 学年, .文系理系 = 文系理系, .国立私立 = 国立私立, .ProgramVersion = Dalrorio.ProgramVersion}
            Dim sc As New ServiceClientRun
            Do
                Try
                    sc.RunFunc1(Of スキルチェックアンケート, スキルチェックアンケート)(AddressOf psApp.Service.Addスキルチェックアンケート, アンケート, "")
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try
            Loop
        End Sub
    End Class

End Namespace
