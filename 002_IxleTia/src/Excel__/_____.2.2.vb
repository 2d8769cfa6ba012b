' Checks whether the active workbook sits in a folder with a given name. For paths starting with
' "https", 判定 tests whether the path text ends with the expected name. For other paths it asks Dir
' for the folder's own name and compares that. 判定検査 always reports the Dir result, without the
' https branch, or the exception message.
Imports IxleTia.Excel基準

Namespace Excel基準
    Public Class フォルダ名
        Inherits Office基準


        Public Sub New( _
            ByVal Office構造 As Office構造)


            MyBase.New(Office構造)
            m_Office基準ID = "フォルダ名"

            m_ArgmentsPattern判定 = "ByVal フォルダ名 As String"

            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

        End Sub


        Public Overrides Function 判定( _
            ByVal Argments As String) As Boolean

            Try
                Dim ArgmentList As ArrayList
                ArgmentList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Dim sPath As String = App.ActiveWorkbook.Path

                ' Dir works on file-system paths, so a path beginning with "https" is compared as
                ' plain text instead.
                If sPath.StartsWith("https") Then

                    Return sPath.EndsWith(ArgmentList(0))
                Else
                    ' For a local path such as C:\Work\Reports, Dir with the Directory attribute
                    ' yields the last component, Reports, which is then compared with the expected
                    ' name.
                    Return Dir(sPath, FileAttribute.Directory) = ArgmentList(0)
                End If

            Catch ex As Exception
                Return False
            End Try


        End Function

        Public Overrides Function 判定検査( _
                ByVal Argments As String) As String
            Try
                ' Arguments are not parsed here, so a malformed argument string still produces the
                ' actual folder name rather than an error message.
                Return Get判定検査(Argments, Dir(App.ActiveWorkbook.Path, FileAttribute.Directory))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property


    End Class


End Namespace
