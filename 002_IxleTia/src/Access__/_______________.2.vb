' Checks the bound column of a form control, found by name, against an expected number. Both
' methods parse the expected column, control name and form name, open the form hidden, and read
' BoundColumn through App. 判定 returns whether the values match, and 判定検査 passes the actual value,
' or the error message, to Get判定検査.
Namespace Access基準
    Public Class フォーム_コントロール_連結列
        Inherits Office基準

        '----------------------------------------------------------------------------------------------------
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_コントロール_連結列"
            ' Index 0 is the expected column, 1 the control name and 2 the form name.
            m_ArgmentsPattern判定 = "ByVal 連結列 As Integer, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        '----------------------------------------------------------------------------------------------------
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim myListArg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' The form must be open, or it won't appear in App.Forms.
                Me.Access操作.フォームを開く(myListArg(2), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                ' The list item is an Object, so the comparison is late bound. Expected 2 against
                ' a control bound to column 2 gives True. A control without BoundColumn throws and
                ' yields False.
                Return App.Forms(myListArg(2)).Controls(myListArg(1)).BoundColumn = myListArg(0)

            Catch ex As Exception
                Return False
            End Try
        End Function

        '----------------------------------------------------------------------------------------------------
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim myListArg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Me.Access操作.フォームを開く(myListArg(2), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                Return Get判定検査(Argments, App.Forms(myListArg(2)).Controls(myListArg(1)).BoundColumn)

            Catch ex As Exception
                ' The exception message stands in for the column when any step fails.
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        '----------------------------------------------------------------------------------------------------
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Access.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

        '----------------------------------------------------------------------------------------------------
        Private ReadOnly Property Access操作() As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class
End Namespace
