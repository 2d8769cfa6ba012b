' Keeps a list of 学習分野 wrappers in step with the shared DalrorioCloudQuestionData.学習分野 array. The
' constructor makes one wrapper for each array entry. Add and Remove change both the list and the
' array and then call DalrorioCloudQuestionDataシリアル化. Find matches wrappers by 学習分野ID. Because
' each wrapper reads through its key, the array entry must exist before its wrapper is used.
Option Strict Off
Option Explicit On

Imports System
''' <summary>
''' Holds one 学習分野 wrapper for each entry in DalrorioCloudQuestionData.学習分野. The index here is a
''' list position, not a 学習分野ID.
''' </summary>
<Serializable()> Public Class 学習分野c
    Inherits CollectionBase

    Private m_CurrentObjectKeys() As Object

    Public Sub New()
        MyClass.List.Clear()
        For Each obj In DalrorioCloudObjs
            Dim Keys() As Object = {obj.学習分野ID}
            List.Add(New 学習分野(Keys))
        Next
    End Sub

    Public Property DalrorioCloudObjs() As DalrorioCloudService.学習分野()
        Get
            Return DalrorioCloudQuestionData.学習分野
        End Get
        Set(ByVal Value As DalrorioCloudService.学習分野())
            ' Replacing the array does not rebuild List, so existing wrappers go on looking up
            ' their IDs in the new array.
            DalrorioCloudQuestionData.学習分野 = Value
        End Set
    End Property

    Default Public ReadOnly Property Item(ByVal ID As Integer) As 学習分野
        Get
            Return CType(List.Item(ID), 学習分野)
        End Get
    End Property

    Public Sub SetCurrent(ByVal Keys() As Object)
        m_CurrentObjectKeys = Keys
    End Sub

    Public Function Add() As 学習分野
        ' The entry gets the current 科目's 科目ID and is appended and serialized before the wrapper
        ' is made, so the wrapper's lookup finds it. Its name and Arg fields stay unset until they
        ' are assigned through the wrapper.
        Dim Keys() As Object = {新規ID取得()}
        Dim DalrorioCloudObj As New DalrorioCloudService.学習分野
        DalrorioCloudObj.科目ID = Dalrorio.科目.科目ID
        DalrorioCloudObj.学習分野ID = Keys(0)
        CommonCode.配列の末尾に値を追加(DalrorioCloudObjs, DalrorioCloudObj)

        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()

        Dim mobj As New 学習分野(Keys)
        List.Add(mobj)
        Return mobj
    End Function

    Private Function 新規ID取得() As Integer
        If (DalrorioCloudObjs Is Nothing) OrElse DalrorioCloudObjs.Count = 0 Then
            Return 1
        End If
        ' One above the largest ID: for IDs 1, 4 and 2 the result is 5. Gaps below the maximum are
        ' not filled again, while removing the highest ID lets that ID be issued again.
        Return (From x In DalrorioCloudObjs Select x.学習分野ID).Max() + 1
    End Function

    Private Sub Remove(ByVal ID As Integer)
        If ID > Count - 1 Or ID < 0 Then
            Throw New System.ArgumentException("このIDはありません")
        Else
            List.RemoveAt(ID)
        End If
    End Sub

    Public Sub Remove(ByVal Keys() As Object)
        Dim Index As Integer
        For Index = 0 To List.Count - 1
            Dim tmp As 学習分野 = CType(List.Item(Index), 学習分野)
            ' Only the first wrapper with a matching ID is removed. If none matches, the list is
            ' left unchanged, but the array deletion and serialization still run.
            If tmp.学習分野ID = Keys(0) Then
                Remove(Index)
                Exit For
            End If
        Next

        CommonCode.配列の指定要素を削除(DalrorioCloudObjs, _
            Function(x) x.学習分野ID = Keys(0))

        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub

    Public Function Find(ByVal Keys() As Object) As 学習分野
        Dim tmp As 学習分野
        For Each tmp In List
            If tmp.学習分野ID = Keys(0) Then
                Return tmp
            End If
        Next
        Return Nothing
    End Function

    Public Function FindBy学習分野ID(ByVal 学習分野ID As Integer) As 学習分野
        Return Find(New Object() {学習分野ID})
    End Function

    Public ReadOnly Property 基礎数() As Integer
        Get
            ' Adds one for each list entry, so the result equals List.Count, or 0 when the list is
            ' empty. 模擬数 counts the same way, so 模擬試験が含まれる is True whenever the collection has any
            ' entry.
            Dim Index As Integer, cnt As Integer
            Dim max As Integer = List.Count - 1
            For Index = 0 To max
                cnt = cnt + 1
            Next
            Return cnt
        End Get
    End Property

    Public ReadOnly Property 模擬数() As Integer
        Get
            Dim Index As Integer, cnt As Integer
            Dim max As Integer = List.Count - 1
            For Index = 0 To max
                cnt = cnt + 1
            Next
            Return cnt
        End Get
    End Property

    Public ReadOnly Property 模擬試験が含まれる() As Boolean
        Get
            If 模擬数 = 0 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public Overrides Function ToString() As String
        Dim Index As Integer
        Dim strs As String = ""
        Dim max As Integer = List.Count - 1
        For Index = 0 To max
            ' Each line gives the list position, the ID and the name, with labels taken from the
            ' resource strings.
            strs = strs & "Index:" & CStr(Index) & CommonCode.GetResourceString("r161122155241998", "IxleTia.LocalizeResourceString") & ":" & CStr(CType(List.Item(Index), 学習分野).学習分野ID) & CommonCode.GetResourceString("r161117054555625", "IxleTia.LocalizeResourceString") & ":" & CType(List.Item(Index), 学習分野).学習分野名 & vbCrLf
        Next
        Return strs
    End Function
End Class
