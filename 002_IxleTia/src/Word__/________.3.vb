' Tests whether a building block with a given gallery type, category and name exists in the loaded
' template named "Building Blocks.dotx". Both methods walk App.Templates, look the entry up
' through BuildingBlockTypes, then Categories, then BuildingBlocks, and stop at the first match.
' 判定 returns True or False, and 判定検査 reports True, False or the exception message.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class 文書パーツの保存
    Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "文書パーツの保存"
        m_ArgmentsPattern判定 = "ギャラリー As WdBuildingBlockTypes, 分類 As String, 名前 As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Only a template whose name is exactly "Building Blocks.dotx" is examined; if no such
            ' template is loaded, the loop ends and the result is False.
            For Each tempTemplate As Template In App.Templates
                If tempTemplate.Name = "Building Blocks.dotx" Then
                    ' Arg(0) is turned into a string and parsed as an Integer so that it can index
                    ' BuildingBlockTypes. If any Item lookup throws, for example for a category or
                    ' name that is not there, the Catch returns False without checking any further
                    ' templates.
                    If tempTemplate.BuildingBlockTypes.Item(Integer.Parse(CStr(Arg(0)))).Categories.Item(Arg(1)).BuildingBlocks.Item(Arg(2)).Name = Arg(2) Then
                        Return True
                    End If
                End If
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            For Each tempTemplate As Template In App.Templates
                If tempTemplate.Name = "Building Blocks.dotx" Then
                    ' This is the same lookup as in 判定, so the report mirrors 判定: True, False, or
                    ' the exception text when a lookup fails.
                    If tempTemplate.BuildingBlockTypes.Item(Integer.Parse(CStr(Arg(0)))).Categories.Item(Arg(1)).BuildingBlocks.Item(Arg(2)).Name = Arg(2) Then
                        Return Get判定検査(Argments, True)
                    End If
                End If
            Next
            Return Get判定検査(Argments, False)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return DirectCast(m_Office構造.App, Microsoft.Office.Interop.Word.Application)
        End Get
    End Property
End Class
End Namespace
