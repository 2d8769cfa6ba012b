' Checks settings of a Microsoft Access database against expected values: form datasheet layout,
' the current record, control sections, report group headers, module code text, Tab-key cycling
' and the auto-compact option. Each class derives from Office基準, and its constructor records an ID
' and an argument pattern in m_ArgmentsPattern判定. 判定 parses the argument string with GetArgments
' according to that pattern, often opens the target form or report hidden through Access操作, reads
' one property through App and compares it with the first argument, turning any exception into
' False. 判定検査 follows the same path but passes the actual value, or the exception message, to
' Get判定検査.
Imports Microsoft.Office.Interop

Namespace Access基準
''' <summary>
''' Checks how many leading datasheet columns a form keeps frozen.
''' </summary>
Public Class フォーム_列の固定
    Inherits Office基準
    ''' <summary>
    ''' 列の固定の基準
    ''' </summary>
    Public Sub New(Office構造 As Office構造)
        MyBase.New(Office構造)
        Me.m_Office基準ID = "フォーム_列の固定"
        ' The order of parameters in this pattern fixes the ArrayList indices used below: Item(0)
        ' is the expected column count and Item(1) is the form name.
        Me.m_ArgmentsPattern判定 = "ByVal 固定列数 As Short, ByVal フォーム名 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' The Access Forms collection only holds open forms, so the form is first opened
            ' hidden in datasheet view; without this step Forms(name) throws and the check reports
            ' False.
            Me.Access操作.フォームを開く(arlArgments.Item(1), Access.AcWindowMode.acHidden, Access.AcFormView.acFormDS)
            ' Short.Parse turns the expected text into a number, so "2" matches a form with two
            ' frozen columns; text that is not a number throws and ends in the Catch.
            Return Me.App.Forms(arlArgments.Item(1)).FrozenColumns = Short.Parse(arlArgments.Item(0))
        Catch ex As Exception
            ' Any failure, such as an unknown form name or a bad argument string, is reported as a
            ' plain mismatch rather than an error.
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            Me.Access操作.フォームを開く(arlArgments.Item(1), Access.AcWindowMode.acHidden, Access.AcFormView.acFormDS)
            ' CStr gives Get判定検査 text such as "2", the same string type it receives from the Catch
            ' branch.
            Return Me.Get判定検査(Argments, CStr(Me.App.Forms(arlArgments.Item(1)).FrozenColumns))
        Catch ex As Exception
            Return Me.Get判定検査(Argments, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The Access.Application held by the Office構造 passed to the constructor; every property read
    ''' in this class goes through it.
    ''' </summary>
    Protected ReadOnly Property App() As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    ''' <summary>
    ''' Unlike App, this comes from the shared Dalrorio.App構造 and not from this instance.
    ''' </summary>
    Private ReadOnly Property Access操作() As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property
End Class

Public Class フォーム_コントロール_データシート_列の非表示
    Inherits Office基準

    ''' <summary>
    ''' アクセスのフォームのデータシート ビューで 表示されている
    ''' を判定します
    ''' </summary>
    Public Sub New(Office構造 As Office構造)
        MyBase.New(Office構造)
        Me.m_Office基準ID = "フォーム_コントロール_データシート_列の非表示"
        ' The arguments run in the reverse order of the object path: Item(0) is the expected
        ' hidden flag, Item(1) the control and Item(2) the form.
        Me.m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, ByVal コントロール名 As String, ByVal フォーム名 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            Me.Access操作.フォームを開く(arlArgments.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acFormDS)
            ' Item(0) is compared directly, without the Parse step used for frozen columns.
            Return Me.App.Forms(arlArgments.Item(2)).Controls(arlArgments.Item(1)).ColumnHidden = arlArgments.Item(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            Me.Access操作.フォームを開く(arlArgments.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acFormDS)
            Return Me.Get判定検査(Argments, CStr(Me.App.Forms(arlArgments.Item(2)).Controls(arlArgments.Item(1)).ColumnHidden))
        Catch ex As Exception
            Return Me.Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作() As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property
End Class

Public Class フォーム_コントロール_データシート_列幅
    Inherits Office基準

    Public Sub New(Office構造 As Office構造)
        MyBase.New(Office構造)
        Me.m_Office基準ID = "フォーム_コントロール_データシート_列幅"
        ' ColumnWidth in Access is measured in twips, so an expected width of 1440 means one inch.
        Me.m_ArgmentsPattern判定 = "ByVal 列幅 As Short, ByVal コントロール名 As String, ByVal フォーム名 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' As with the other datasheet checks, the form is opened hidden in datasheet view so
            ' that Forms(name) can find it.
            Me.Access操作.フォームを開く(arlArgments.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acFormDS)
            Return Me.App.Forms(arlArgments.Item(2)).Controls(arlArgments.Item(1)).ColumnWidth = arlArgments.Item(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            Me.Access操作.フォームを開く(arlArgments.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acFormDS)
            Return Me.Get判定検査(Argments, CStr(Me.App.Forms(arlArgments.Item(2)).Controls(arlArgments.Item(1)).ColumnWidth))
        Catch ex As Exception
            Return Me.Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作() As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property
End Class

Public Class フォーム_データシート_フォントサイズ
    Inherits Office基準

    Public Sub New(Office構造 As Office構造)
        MyBase.New(Office構造)
        Me.m_Office基準ID = "フォーム_データシート_フォントサイズ"
        ' Item(0) is the expected datasheet font height in points; Item(1) is the form name.
        Me.m_ArgmentsPattern判定 = "ByVal フォントサイズ As Short, ByVal フォーム名 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            Me.Access操作.フォームを開く(arlArgments.Item(1), Access.AcWindowMode.acHidden, Access.AcFormView.acFormDS)
            ' Reads the form-level datasheet font height, so no control name is needed.
            Return Me.App.Forms(arlArgments.Item(1)).DatasheetFontHeight = arlArgments.Item(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            Me.Access操作.フォームを開く(arlArgments.Item(1), Access.AcWindowMode.acHidden, Access.AcFormView.acFormDS)
            Return Me.Get判定検査(Argments, CStr(Me.App.Forms(arlArgments.Item(1)).DatasheetFontHeight))
        Catch ex As Exception
            Return Me.Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作() As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property
End Class

Public Class フォーム_カレントレコード
    Inherits Office基準

    Public Sub New(Office構造 As Office構造)
        MyBase.New(Office構造)
        Me.m_Office基準ID = "フォーム_カレントレコード"
        ' Access numbers records from 1, so an expected value of 1 means the first record is
        ' current.
        Me.m_ArgmentsPattern判定 = "ByVal レコード番号 As Integer, ByVal フォーム名 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' The form is not opened here, so it must already be open, for example from an earlier
            ' check; otherwise Forms(name) throws and the result is False.
            Return Me.App.Forms(arlArgments.Item(1)).CurrentRecord = arlArgments.Item(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' The value is passed to Get判定検査 without CStr, unlike the datasheet checks.
            Return Me.Get判定検査(Argments, Me.App.Forms(arlArgments.Item(1)).CurrentRecord)
        Catch ex As Exception
            Return Me.Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作() As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property
End Class

Public Class レポート_グループレベル_グループヘッダー
    Inherits Office基準

    Public Sub New(Office構造 As Office構造)
        MyBase.New(Office構造)
        Me.m_Office基準ID = "レポート_グループレベル_グループヘッダー"
        ' Item(0) is the expected flag, Item(1) the group level index and Item(2) the report name.
        Me.m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, ByVal グループレベル番号 As Integer, ByVal レポート名 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' Reports, like Forms, only lists open objects, so the report is opened hidden in
            ' print preview first.
            Me.Access操作.レポートを開く(arlArgments.Item(2), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
            ' CInt converts the index text before it is passed to GroupLevel; Access counts group
            ' levels from 0, so 0 is the outermost grouping.
            Return Me.App.Reports(arlArgments.Item(2)).GroupLevel(CInt(arlArgments.Item(1))).GroupHeader = arlArgments.Item(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' Unlike 判定, the report is not opened here, so it must already be open or the
            ' exception message is reported instead.
            Return Me.Get判定検査(Argments, Me.App.Reports(arlArgments.Item(2)).GroupLevel(CInt(arlArgments.Item(1))).GroupHeader)
        Catch ex As Exception
            Return Me.Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作() As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property
End Class

Public Class フォーム_コントロール_セクション
    Inherits Office基準

    ''' <summary>
    ''' アクセスのセクション
    ''' </summary>
    Public Sub New(Office構造 As Office構造)
        MyBase.New(Office構造)
        Me.m_Office基準ID = "フォーム_コントロール_セクション"
        ' Item(0) is compared with the control's section number as an Access.AcSection value, for
        ' example the detail section.
        Me.m_ArgmentsPattern判定 = "ByVal セクション As Access.AcSection, ByVal コントロール名 As String, ByVal フォーム名 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub
    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' Normal form view is used here because a control's section does not depend on the
            ' datasheet.
            Me.Access操作.フォームを開く(arlArgments.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
            Return Me.App.Forms(arlArgments.Item(2)).Controls(arlArgments.Item(1)).section = arlArgments.Item(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' The form is not opened first, so this relies on it being open already.
            Return Me.Get判定検査(Argments, Me.App.Forms(arlArgments.Item(2)).Controls(arlArgments.Item(1)).section)
        Catch ex As Exception
            Return Me.Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作() As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property
End Class

Public Class マクロ_コード_Like
    Inherits Office基準

    Public Sub New(Office構造 As Office構造)
        MyBase.New(Office構造)
        Me.m_Office基準ID = "マクロ_コード_Like"
        ' The two optional line numbers default to 1 and 100, so with only code text and a
        ' component name the first 100 lines are examined.
        Me.m_ArgmentsPattern判定 = "ByVal コード As String, ByVal コンポーネント名 As String, Optional ByVal 開始行 As Integer = 1, Optional ByVal 終了行 As Integer = 100"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' Lines takes a start line and a count, so the count is end minus start plus one: the
            ' defaults give Lines(1, 100), and start 10 with end 12 gives Lines(10, 3). Like must
            ' match the whole block of text, so a pattern usually needs * at either end to find
            ' code inside it.
            Return Me.App.VBE.ActiveVBProject.VBComponents.Item(arlArgments.Item(1)).CodeModule.Lines(CInt(arlArgments.Item(2)), CInt(arlArgments.Item(3)) - CInt(arlArgments.Item(2)) + 1) Like arlArgments.Item(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' Passes the exact block of text that 判定 matched, so the pattern can be compared with
            ' what the module holds.
            Return Me.Get判定検査(Argments, Me.App.VBE.ActiveVBProject.VBComponents.Item(arlArgments.Item(1)).CodeModule.Lines(CInt(arlArgments.Item(2)), CInt(arlArgments.Item(3)) - CInt(arlArgments.Item(2)) + 1))
        Catch ex As Exception
            Return Me.Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作() As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property
End Class

Public Class レポート_コントロール_セクション
    Inherits Office基準

    Public Sub New(Office構造 As Office構造)
        MyBase.New(Office構造)
        Me.m_Office基準ID = "レポート_コントロール_セクション"
        ' The same argument layout as the form section check, but the last argument names a
        ' report.
        Me.m_ArgmentsPattern判定 = "ByVal セクション As Access.AcSection, ByVal コントロール名 As String, ByVal レポート名 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' The report is opened hidden in print preview so that Reports(name) can find it.
            Me.Access操作.レポートを開く(arlArgments.Item(2), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
            Return Me.App.Reports(arlArgments.Item(2)).Controls(arlArgments.Item(1)).section = arlArgments.Item(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' Unlike several other checks, this one opens the report before reading it, so it
            ' works without an earlier 判定 call.
            Me.Access操作.レポートを開く(arlArgments.Item(2), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
            Return Me.Get判定検査(Argments, Me.App.Reports(arlArgments.Item(2)).Controls(arlArgments.Item(1)).section)
        Catch ex As Exception
            Return Me.Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作() As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property
End Class

Public Class フォーム_Tabキー移動
    Inherits Office基準

    Public Sub New(Office構造 As Office構造)
        MyBase.New(Office構造)
        Me.m_Office基準ID = "フォーム_Tabキー移動"
        ' In Access, Cycle is 0 for all records, 1 for the current record and 2 for the current
        ' page.
        Me.m_ArgmentsPattern判定 = "ByVal Tabキー移動区分 As Byte, ByVal フォーム名 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            Me.Access操作.フォームを開く(arlArgments.Item(1), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
            ' Byte.Parse turns the expected text into a number; text outside 0 to 255 or not
            ' numeric throws and gives False.
            Return Me.App.Forms(arlArgments.Item(1)).Cycle = Byte.Parse(arlArgments.Item(0))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' The form is not opened here, so it must already be open for the actual value to be
            ' read.
            Return Me.Get判定検査(Argments, CStr(Me.App.Forms(arlArgments.Item(1)).Cycle))
        Catch ex As Exception
            Return Me.Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作() As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property
End Class

Public Class データベースを自動的に最適化
    Inherits Office基準

    Public Sub New(Office構造 As Office構造)
        MyBase.New(Office構造)
        Me.m_Office基準ID = "データベースを自動的に最適化"
        ' The single argument is the expected on or off state of the option.
        Me.m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' GetOption reads an application-wide setting by name, so no form or report is opened;
            ' "Auto Compact" is the compact-on-close option.
            Return Me.App.GetOption("Auto Compact") = arlArgments.Item(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim arlArgments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
            ' The raw option value is passed to Get判定検査 as returned by GetOption.
            Return Me.Get判定検査(Argments, Me.App.GetOption("Auto Compact"))
        Catch ex As Exception
            Return Me.Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Access.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

    Private ReadOnly Property Access操作() As Access操作
        Get
            Return Dalrorio.App構造.App操作
        End Get
    End Property
End Class

End Namespace
