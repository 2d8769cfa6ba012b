' Checks the zoom level of Excel's active window against an expected value. 判定 parses the argument
' string with the one-parameter pattern and compares the parsed value with the live zoom,
' returning False on any exception. 判定検査 reports the actual zoom, or the exception message,
' through Get判定検査.
Namespace Excel基準
    Public Class ズーム
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "ズーム"
            m_ArgmentsPattern判定 = "ByVal 値 As Object"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

#Region "判定"

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' The zoom is read from the application on every call, so the result reflects the
                ' window at the moment of the check.
                Return (App.ActiveWindow.Zoom = Arrayparams(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

#Region "判定検査"

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                ' The parsed values are not used, but parsing still runs before the zoom is read.
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Return Get判定検査(Argments, App.ActiveWindow.Zoom)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

#End Region

#Region " プロパティ "

        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

#End Region

    End Class
End Namespace
