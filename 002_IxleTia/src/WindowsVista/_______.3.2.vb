' Checks that the user has created a folder with a given name under My Documents and has closed
' the folder window. Setup and Remove both delete any existing folder of that name, so a check
' always starts with the folder absent. 判定 builds a message listing the steps still undone, and
' returns an empty string when none remain. The single slide has no areas, so the folder is made
' outside the slides.
Imports System.IO

Namespace WindowsVista
Public Class フォルダの作成

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.フォルダの作成"
        MyBase.m_ArgmentsPattern判定 = "ByVal フォルダ名 As String"
        MyBase.m_ArgmentsPatternSetup = "ByVal フォルダ名 As String"
        MyBase.m_ArgmentsPatternRemove = "ByVal フォルダ名 As String"

        ステージ.スライドc.Add(New スライド(0))

        m_フォルダの作成 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Private m_フォルダの作成 As Boolean
    Public Overrides Sub Setup(ByVal Argments As String)

        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        ' Args(0) is the folder name. For example, "Test" gives <Documents>\Test.
        Dim NewFolder As String = _
            Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & _
            Args(0)

        ' A folder left from an earlier run is removed with its contents, so it cannot count as
        ' newly created.
        If Dir(NewFolder, FileAttribute.Directory) <> "" Then
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(NewFolder))
        End If

    End Sub
    Public Overrides Sub Remove(ByVal Argments As String)

        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPatternRemove)

        Dim NewFolder As String = _
            Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & _
            Args(0)

        If Dir(NewFolder, FileAttribute.Directory) <> "" Then
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(NewFolder))
        End If

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String


        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

        Dim NewFolder As String = _
            Environment.GetFolderPath( _
            Environment.SpecialFolder.MyDocuments) & "\" & _
            Args(0)

        Dim Ret As String = ""

        ' If the folder is missing and a CabinetWClass window is open, the result is "フォルダの作成", a
        ' line break, then "フォルダウィンドウを閉じてください". If both steps are done, the result is empty.
        If Not Directory.Exists(NewFolder) Then
            Ret += "フォルダの作成"
        End If

        If 指定したウィンドウクラスが起動しているか判定("CabinetWClass") = True Then
            ' The line break goes in only when a message already exists, so a lone message has no
            ' leading blank line.
            If Ret <> "" Then
                Ret += vbCrLf
            End If
            Ret += "フォルダウィンドウを閉じてください"
        End If

        Return Ret

    End Function

End Class
End Namespace
