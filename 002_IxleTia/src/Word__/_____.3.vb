' Checks that a given equation in the active document spans exactly an expected character range,
' and reports the actual range. The pattern gives the 1-based equation index, then the expected
' start and end positions. Both methods fetch OMaths(index).Range through App once for each bound.
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms.Design

Namespace Word基準
Public Class 数式_位置
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "数式_位置"
        m_ArgmentsPattern判定 = "数式番号 As Integer, 開始位置 As Integer, 終了位置 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Both bounds must match, and And evaluates both sides, so the end is still read when
            ' the start already differs.
            Return (App.ActiveDocument.OMaths(Parameters(0)).Range.Start = Parameters(1)) And _
                (App.ActiveDocument.OMaths(Parameters(0)).Range.End = Parameters(2))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Parameters As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Reported as "start,end", for example "12,30" for an equation covering characters 12
            ' to 30.
            Return Get判定検査(Argments, App.ActiveDocument.OMaths(Parameters(0)).Range.Start & "," & App.ActiveDocument.OMaths(Parameters(0)).Range.End)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Word.Application
        Get
            Return CType(m_Office構造.App, Word.Application)
        End Get
    End Property
End Class
End Namespace
