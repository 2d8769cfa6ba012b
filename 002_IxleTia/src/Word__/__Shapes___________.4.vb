Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class 図形Shapes_文字列_垂直方向配置
    Inherits Office基準
    ''' <summary>
    ''' Declares a shape number and a value as arguments. This class overrides neither 判定 nor 判定検査,
    ''' so both come from Office基準.
    ''' </summary>
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "図形Shapes_文字列_垂直方向配置"
        m_ArgmentsPattern判定 = "図形番号 As Integer, 値 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    ''' <summary>
    ''' DirectCast throws InvalidCastException when the shared structure holds an application other
    ''' than Word.
    ''' </summary>
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return DirectCast(m_Office構造.App, Microsoft.Office.Interop.Word.Application)
        End Get
    End Property
End Class
End Namespace
