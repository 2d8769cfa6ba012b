' Excel-specific settings class that reuses the shared Office settings base and gives callers the
' Excel application held by the Office構造 it is built with.
Namespace Excel設定
Public Class SetteiModel : Inherits Office設定
    'Office設定の派生クラス

    Public Sub New(ByVal Office構造 As Office構造)
        ' The base constructor stores the Office構造 first. The fields are then set again here, so
        ' Office設定ID and toString return a String rather than Nothing.
        MyBase.New(Office構造)
        m_Office設定ID = ""
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_ArgmentsPatternSetupRemove = ""
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        Try
            ' Parses Argments against the Setup pattern assigned in the constructor, through
            ' CommonCode.GetArgments.
            Dim Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)        '引数が取得できない場合はエラー

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Public, strongly typed counterpart of the base class's protected, untyped App. Both read the
    ''' same m_Office構造.App.
    ''' </summary>
    Public ReadOnly Property App As Microsoft.Office.Interop.Excel.Application
        Get
            Return m_Office構造.App
        End Get
    End Property


End Class
End Namespace
