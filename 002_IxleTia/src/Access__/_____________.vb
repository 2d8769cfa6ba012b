' Checks whether a named Access report holds an expected number of controls. Both public methods
' parse the arguments with the same pattern and open the report hidden in preview through
' Access操作. They then read Controls.Count through App. 判定 turns the comparison into True or False,
' while 判定検査 hands the actual count, or the error text, to Get判定検査.
Namespace Access基準
    Public Class レポート_コントロール_数
        Inherits Office基準

        '----------------------------------------------------------------------------------------------------
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "レポート_コントロール_数"
            ' The code relies on this order: index 0 is the expected count and index 1 the report
            ' name.
            m_ArgmentsPattern判定 = "ByVal 数 As Integer, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        '----------------------------------------------------------------------------------------------------
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim myListArg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Access lists only open reports in its Reports collection, so the report must be
                ' opened before it is read.
                Me.Access操作.レポートを開く(myListArg(1), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcView.acViewPreview)
                ' The list item is an Object, so the equality is resolved at run time. For
                ' example, 5 against a report with 5 controls gives True.
                Return App.Reports(myListArg(1)).Controls.Count = myListArg(0)

            Catch ex As Exception
                ' Any failure, such as a missing report, becomes a failed check instead of an
                ' exception.
                Return False
            End Try
        End Function

        '----------------------------------------------------------------------------------------------------
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim myListArg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Me.Access操作.レポートを開く(myListArg(1), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcView.acViewPreview)
                Return Get判定検査(Argments, App.Reports(myListArg(1)).Controls.Count)

            Catch ex As Exception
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
                ' This comes from Dalrorio.App構造, not from the Office構造 that App reads.
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class
End Namespace
