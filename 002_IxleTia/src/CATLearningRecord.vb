''' <summary>
''' CATLearningRecord
''' </summary>
Public Class CATLearningRecord

    ''' <summary>
    ''' CATログID
    ''' </summary>
    Public Property CATログID As Integer

    ''' <summary>
    ''' 科目ID
    ''' </summary>
    Public Property 科目ID As String
    ''' <summary>
    ''' 科目名
    ''' </summary>
    Public Property 科目名 As String
    ''' <summary>
    ''' WindowsOrOfficeそれぞれ1、0回答した区分
    ''' </summary>
    Public Property WindowsOrOffice As Boolean

    ''' <summary>
    ''' PartnerWordver1それぞれ1一回、0回答した区分
    ''' </summary>
    Public Property Word As Boolean
    ''' <summary>
    ''' PartnerExcelver1それぞれ1一回、0回答した区分
    ''' </summary>
    Public Property Excel As Boolean
    ''' <summary>
    ''' PartnerPowerPointver1それぞれ1一回、0回答した区分
    ''' </summary>
    Public Property PowerPoint As Boolean
    ''' <summary>
    ''' WindowsVersion
    ''' </summary>
    Public Property WindowsVersion As String

    ''' <summary>
    ''' OfficeVersion
    ''' </summary>
    Public Property OfficeVersion As String

    ''' <summary>
    ''' 最終学習日
    ''' </summary>
    Public Property 最終学習日 As DateTime

    ''' <summary>
    ''' 最終学習時間
    ''' </summary>
    Public Property 最終学習時間 As Integer

    ''' <summary>
    ''' 学習時間
    ''' </summary>
    Public Property 学習時間 As Integer

    ''' <summary>
    ''' 習熟度A
    ''' </summary>
    Public Property 習熟度A As Integer

    ''' <summary>
    ''' 習熟度B
    ''' </summary>
    Public Property 習熟度B As Integer

    ''' <summary>
    ''' 習熟度C
    ''' </summary>
    Public Property 習熟度C As Integer
    ''' <summary>
    ''' 問題数
    ''' </summary>
    Public ReadOnly Property 問題数 As Integer
        Get
            ' The question count is recomputed on every read and cannot be set. It changes only
            ' through 習熟度A, B and C. For example, 3, 2 and 1 give 6. Editing any of the three
            ' changes 問題数 at once.
            Return 習熟度A + 習熟度B + 習熟度C
        End Get
    End Property
    ''' <summary>
    ''' クリア
    ''' </summary>
    Public Property クリア As Integer

End Class
