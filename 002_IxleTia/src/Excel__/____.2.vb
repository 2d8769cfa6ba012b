' Simulates printing so that no real print job runs. Button click handlers show Excel's print
' dialog or a fixed message, then store a result text and a range code in fields. 判定 compares
' those stored values with the expected copy count and optional range, and 判定検査 reports the stored
' text. A click must happen before the check; until then the text is Nothing and the range is 0,
' so 判定 returns False.
Namespace Excel基準
    Public Class 擬似印刷
        Inherits Office基準

        Private Ctrl1 As Microsoft.Office.Core.CommandBarButton
        Private Ctrl2 As Microsoft.Office.Core.CommandBarButton
        ''' <summary>
        ''' Message from the last simulated print, in the form "&lt;copies&gt;部印刷が終了しました。", or an
        ''' empty string when the dialog was cancelled.
        ''' </summary>
        Private m_擬似印刷の結果 As String
        ''' <summary>
        ''' Range code read from the print dialog. It stays 0 after a cancelled dialog because hanni
        ''' keeps its default value.
        ''' </summary>
        Private m_擬似印刷の範囲 As Integer

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "擬似印刷"
            m_ArgmentsPattern判定 = "ByVal 部数 As Integer, Optional ByVal 範囲 As Integer = -1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

#Region "判定"

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' A range argument of -1, which is the pattern's default, skips the range check.
                ' Any other value must equal the stored dialog range.
                Dim 範囲ok As Boolean = _
                Integer.Parse(Arrayparams(1)) = -1 OrElse _
                m_擬似印刷の範囲 = Integer.Parse(Arrayparams(1))

                ' The copy count is matched by rebuilding the message text. For example, an
                ' argument of 2 must find "2部印刷が終了しました。" stored.
                Dim 部数ok As Boolean = (m_擬似印刷の結果 = (Arrayparams(0) & "部印刷が終了しました。"))

                If 範囲ok AndAlso 部数ok Then Return True

                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

#Region "判定検査"

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Return Get判定検査(Argments, m_擬似印刷の結果)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

#End Region

        Private Sub EventCtrl1_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean)
            ' Setting CancelDefault stops the button's built-in action, so only the simulated
            ' dialog runs.
            CancelDefault = True

            Dim MagAdrress As String = ""
            Dim dg As Object = App.Dialogs(Microsoft.Office.Interop.Excel.XlBuiltInDialog.xlDialogPrint)

            Dim hanni As Integer
            ' Display returns -1 when the user confirms. On cancel the message stays "" and the
            ' range stays 0, so a later 部数 check fails.
            If dg.Display = -1 Then
                MagAdrress = dg.numcopies & "部印刷が終了しました。"
                hanni = dg.range
            End If
            MsgBox(MagAdrress, MsgBoxStyle.SystemModal)
            m_擬似印刷の結果 = MagAdrress
            m_擬似印刷の範囲 = hanni
        End Sub

        ''' <summary>
        ''' This button always reports one copy and leaves the stored range untouched.
        ''' </summary>
        Private Sub EventCtrl2_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean)
            CancelDefault = True

            Dim MagAdrress As String = "1部印刷が終了しました。"
            MsgBox(MagAdrress, MsgBoxStyle.SystemModal)
            m_擬似印刷の結果 = MagAdrress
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
