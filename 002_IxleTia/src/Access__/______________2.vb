' Does the same caption check as the name-based class, but picks the control by its position in
' the form's Controls collection. The arguments are parsed, and the form is opened hidden in
' normal view. The position text is turned into an Integer before the caption is read through App.
' 判定 compares it, and 判定検査 reports it or the error text through Get判定検査.
Namespace Access基準
    Public Class フォーム_コントロール_標題2
        Inherits Office基準

        '----------------------------------------------------------------------------------------------------
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_コントロール_標題2"
            ' Index 1 holds the control position as text, and Integer.Parse converts it below.
            m_ArgmentsPattern判定 = "ByVal 標題 As String, ByVal コントロールID As Integer, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        '----------------------------------------------------------------------------------------------------
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim myListArg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Me.Access操作.フォームを開く(myListArg(2), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                ' Passing an Integer instead of a string makes Access look the control up by
                ' position, counted from 0, so 1 means the second control. Non-numeric text or a
                ' position past the last control throws and gives False.
                Return App.Forms(myListArg(2)).Controls(Integer.Parse(myListArg(1))).Caption = myListArg(0)

            Catch ex As Exception
                Return False
            End Try
        End Function

        '----------------------------------------------------------------------------------------------------
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim myListArg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Me.Access操作.フォームを開く(myListArg(2), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                Return Get判定検査(Argments, App.Forms(myListArg(2)).Controls(Integer.Parse(myListArg(1))).Caption)

            Catch ex As Exception
                ' Parse errors and lookup errors both come back here as the message.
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
                ' This comes from Dalrorio.App構造, a different path from App.
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class
End Namespace
