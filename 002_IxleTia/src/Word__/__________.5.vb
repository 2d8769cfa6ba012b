' Checks whether a named command bar in Word is visible and reports its actual visibility. 判定
' compares it with an expected Boolean. 判定検査 passes the observed Visible value to Get判定検査, or the
' exception message when the name is unknown or parsing fails.
Imports System.IO.Compression
Imports Word = Microsoft.Office.Interop.Word
Namespace Word基準
    Public Class ツールバーの表示状態
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "ツールバーの表示状態"
            m_ArgmentsPattern判定 = "ByVal ツールバー名 As String, ByVal 可視 As Boolean"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The bar is looked up by name in App.CommandBars, so the name must be one Word
                ' knows. An expected True passes only if that bar is currently shown.
                Return (App.CommandBars(ArraysArgments.Item(0)).Visible = ArraysArgments.Item(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.CommandBars(ArraysArgments.Item(0)).Visible)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Word.Application
            Get
                Return Me.m_Office構造.App
            End Get
        End Property
    End Class
End Namespace
