' Records whether a command bar button, identified by control ID in the setup pattern, has been
' clicked. The click handler sets m_結果 to True. 判定 compares the flag with the expected Boolean,
' and 判定検査 reports the flag as text.
Namespace Excel基準
    Public Class コントロールByID
        Inherits Office基準

        Private Ctrl1 As Microsoft.Office.Core.CommandBarButton
        ''' <summary>
        ''' The flag stays False until a click. No code here clears it, so one click satisfies every
        ''' later check that expects True.
        ''' </summary>
        Private m_結果 As Boolean = False

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "コントロールByID"
            m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
            m_ArgmentsPatternSetup = "ByVal コントロールID As Integer"
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

#Region "判定"

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Passing False checks that no click has happened yet.
                Return (m_結果 = Arrayparams(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

#Region "判定検査"


        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Return Get判定検査(Argments, CStr(m_結果))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

#End Region

        Private Sub EventCtrl1_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean)
            ' CancelDefault is left unchanged, so the button's own action still runs after the
            ' click is recorded.
            m_結果 = True
        End Sub

#Region " プロパティ "
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

#End Region
    End Class
End Namespace
