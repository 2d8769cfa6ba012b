Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D


Namespace Word基準
''' <summary>
'''  0と1の基準
''' </summary>
Public Class 数式の挿入
    Inherits Office基準
    ''' <summary>
    ''' Declares width, height and shape number as arguments. This class has no 判定 or 判定検査 of its
    ''' own, so Office基準 supplies them.
    ''' </summary>
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "数式の挿入"
        m_ArgmentsPattern判定 = "幅 As Single, 高さ As Single, 図形番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return DirectCast(m_Office構造.App, Microsoft.Office.Interop.Word.Application)
        End Get
    End Property
End Class
End Namespace
