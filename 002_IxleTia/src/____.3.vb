' Wraps one 学習分野 entry of the shared DalrorioCloudQuestionData by keeping only its key. Every
' property read or write goes through DalrorioCloudObj, which looks the entry up by m_Keys(0) on
' each call. The counts over the shared 問題 array are worked out on demand. Setters change the
' shared entry in place and do not persist it; 更新 makes the same DalrorioCloudQuestionDataシリアル化
' call that 学習分野c makes after Add and Remove.
Option Strict Off
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports System
Public Class 学習分野
    Private m_Keys() As Object
    ''' <summary>
    ''' Hidden so that a wrapper cannot be created without the key array that DalrorioCloudObj
    ''' indexes.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Sub New(Keys() As Object)
        m_Keys = Keys
    End Sub

    Public Sub 更新()
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub

    Public Overrides Function ToString() As String
        Return 学習分野名
    End Function

    Public ReadOnly Property DalrorioCloudObj() As DalrorioCloudService.学習分野
        Get
            ' Returns Nothing when no entry has the ID held in m_Keys(0), for example after that
            ' entry has been deleted from the array.
            Return DalrorioCloudQuestionData.学習分野.Where(Function(x) x.学習分野ID = m_Keys(0)).FirstOrDefault
        End Get
    End Property

    Public ReadOnly Property 習熟度構成() As 習熟度構成
        Get
            Dim 構成 As New 習熟度構成

            ' Counts every 問題 of this field, including those marked 出題しない, unlike 問題数. Grades
            ' other than A, B or C add nothing, and ふせん is counted separately from the grade.
            For Each 問題 In DalrorioCloudQuestionData.問題.Where(Function(x) x.学習分野ID = 学習分野ID)
                Dim 習熟度 = Dalrorio.習熟度c.Get習熟度(問題.問題ID)

                Select Case 習熟度
                    Case "A"
                        構成.習熟度A += 1
                    Case "B"
                        構成.習熟度B += 1
                    Case "C"
                        構成.習熟度C += 1
                End Select

                If Dalrorio.ふせんc.Getふせん(問題.問題ID) Then
                    構成.ふせん数 += 1
                End If
            Next

            Return 構成
        End Get
    End Property

    Public ReadOnly Property 問題数() As Integer
        Get
            Return DalrorioCloudQuestionData.問題.Where(Function(x) x.学習分野ID = 学習分野ID AndAlso (x.出題しない = False)).Count
        End Get
    End Property

    Public Property 学習分野ID() As Integer
        Get
            Return DalrorioCloudObj.学習分野ID
        End Get
        Set(ByVal Value As Integer)
            ' The entry is changed before m_Keys(0) because DalrorioCloudObj still finds it by the
            ' old key; if the two lines were swapped, the lookup would search for the new ID and
            ' miss the entry.
            DalrorioCloudObj.学習分野ID = Value
            m_Keys(0) = Value
        End Set
    End Property

    Public Property 学習分野名() As String
        Get
            Return DalrorioCloudObj.学習分野名
        End Get
        Set(ByVal Value As String)
            DalrorioCloudObj.学習分野名 = Value
        End Set
    End Property

    Public Property Arg1() As String
        Get
            Return DalrorioCloudObj.Arg1
        End Get
        Set(ByVal Value As String)
            DalrorioCloudObj.Arg1 = Value
        End Set
    End Property

    Public Property Arg2() As String
        Get
            Return DalrorioCloudObj.Arg2
        End Get
        Set(ByVal Value As String)
            DalrorioCloudObj.Arg2 = Value
        End Set
    End Property
End Class
