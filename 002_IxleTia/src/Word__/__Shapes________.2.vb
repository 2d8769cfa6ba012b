Namespace Word基準
''' <summary>
''' Argument pattern takes a shape number plus a Boolean, so the expected bold state is True or
''' False.
''' </summary>
Public Class 図形Shapes_フォント_太字
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "図形Shapes_フォント_太字"

        Me.m_ArgmentsPattern判定 = "図形番号 As Integer, 判定 As Boolean"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

#Region "便利ツール"
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

#End Region

End Class
End Namespace
