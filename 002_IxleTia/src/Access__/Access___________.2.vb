' Checks that a named Access report's four printer margins equal expected values, and reports the
' actual margins for inspection. Both 判定 and 判定検査 parse their arguments with the pattern set in
' the constructor, ask Access操作 to open the report hidden in preview, then read its Printer
' object.
Imports Microsoft.Office.Interop

Namespace Access基準
Public Class レポート_印刷_余白
    Inherits Office基準


    Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "レポート_印刷_余白"
        ' Pattern order fixes the Args indexes below: 0 to 3 are the top, bottom, left and right
        ' margins, and 4 is the report name.
        m_ArgmentsPattern判定 = "ByVal 上 As Integer, ByVal 下 As Integer, ByVal 左 As Integer, ByVal 右 As Integer, ByVal レポート名 As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Access操作.レポートを開く(CStr(Args(4)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)

            ' VB's And does not short-circuit, so all four margins are read; the result is True
            ' only when every one matches.
            Return App.Reports(Args(4)).Printer.TopMargin = Args(0) And
                    App.Reports(Args(4)).Printer.BottomMargin = Args(1) And
                    App.Reports(Args(4)).Printer.LeftMargin = Args(2) And
                    App.Reports(Args(4)).Printer.RightMargin = Args(3)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Access操作.レポートを開く(CStr(Args(4)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)

            ' The output has one labelled line per margin, for example 上：1440, joined by CRLF with
            ' no break after the last.
            Dim Value = "上：" & App.Reports(Args(4)).Printer.TopMargin & vbCrLf
            Value &= "下：" & App.Reports(Args(4)).Printer.BottomMargin & vbCrLf
            Value &= "左：" & App.Reports(Args(4)).Printer.LeftMargin & vbCrLf
            Value &= "右：" & App.Reports(Args(4)).Printer.RightMargin
            Return Get判定検査(Argments, Value)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作 As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property

End Class
End Namespace
