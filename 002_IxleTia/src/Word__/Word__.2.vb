' Defines check classes derived from Office基準 that each read one setting, mostly from Word through
' its interop library, and compare it with expected values given as one argument string. Most
' classes read from a document: header or footer text, date or alignment, a table column width or
' row height, the list count, or a WordArt style, size or bold state. One reads a registry value
' instead. Each constructor stores an ID and an argument pattern. 判定 parses the arguments against
' that pattern with CommonCode.GetArgments and returns the comparison, turning any exception into
' False. 判定検査 parses the same way but passes the actual value, or the exception message, to
' Get判定検査. Word is reached through the Office構造 passed to the constructor.
Option Explicit On

Imports Word = Microsoft.Office.Interop.Word

Namespace Word基準
''' <summary>
''' Matches the text of one footer of one section of the active document against a Like pattern.
''' </summary>
Public Class フッター_文字列_Like
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "フッター_文字列_Like"
        ' The pattern fixes the argument positions: Items(0) is the section number, Items(1) the
        ' pattern and Items(2) the footer index, declared with a default of 1. Both methods read
        ' the arguments by these positions, so reordering the pattern string would shift every
        ' index.
        MyBase.m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 文字列 As String, Optional ByVal インデックス As Word.WdHeaderFooterIndex = 1"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Range.Text includes the footer's closing paragraph mark, so the pattern "Page*"
            ' matches a footer reading "Page 1" but the bare pattern "Page 1" does not. The Like
            ' wildcards *, ?, # and [ ] apply to the expected string only.
            Return (App.ActiveDocument.Sections(Items.Item(0)).Footers(Items.Item(2)).Range.Text Like Items.Item(1))
        Catch ex As Exception
            ' Any failure, such as a section number out of range, a bad index or arguments that
            ' cannot be parsed, reports the check as not met instead of raising.
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Returns the actual footer text so that a failed match can be compared by eye with
            ' the expected pattern.
            Return Get判定検査(Argments, App.ActiveDocument.Sections(Items.Item(0)).Footers(Items.Item(2)).Range.Text)
        Catch ex As Exception
            ' On error the exception message takes the place of the actual value.
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the Word application held by the Office構造 given to the constructor; every document
    ''' lookup in this class goes through it.
    ''' </summary>
    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
''' <summary>
''' Checks that the primary footer of one section of the active document holds today's date.
''' </summary>
Public Class フッター_日付
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "フッター_日付"
        ' Takes only a section number; the footer is fixed to the primary one, unlike the other
        ' header and footer checks, which accept an index.
        MyBase.m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' CDate parses the footer text by the current culture's date rules. Today carries no
            ' time part, so the check is True only when the footer parses to today's date with no
            ' time of day. Text that is not a date makes CDate throw, which gives False.
            Return (CDate(App.ActiveDocument.Sections(Items.Item(0)).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text) = Today)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Shows the parsed date; if the footer text cannot be parsed, CDate throws and the
            ' message is shown instead.
            Return Get判定検査(Argments, CDate(App.ActiveDocument.Sections(Items.Item(0)).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
Public Class フッター_配置
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "フッター_配置"
        ' Items(1) is the expected alignment as a WdParagraphAlignment value, for example 1 for
        ' centered, and Items(2) is the footer index.
        MyBase.m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 配置 As Word.WdParagraphAlignment, Optional ByVal インデックス As Word.WdHeaderFooterIndex = 1"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Reads the alignment of the whole footer range. If the footer's paragraphs are
            ' aligned differently, Word reports a mixed value that equals no single alignment, so
            ' the check is False.
            Return (App.ActiveDocument.Sections(Items.Item(0)).Footers(Items.Item(2)).Range.ParagraphFormat.Alignment = Items.Item(1))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Passes the raw enumeration value, so the result shows the number rather than the
            ' name of the alignment.
            Return Get判定検査(Argments, App.ActiveDocument.Sections(Items.Item(0)).Footers(Items.Item(2)).Range.ParagraphFormat.Alignment)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
''' <summary>
''' Header counterpart of the footer text check, using the same argument order.
''' </summary>
Public Class ヘッダー_文字列_Like
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "ヘッダー_文字列_Like"
        MyBase.m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 文字列 As String, Optional ByVal インデックス As Word.WdHeaderFooterIndex = 1"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Reads from the Headers collection, so the pattern has to allow for the same trailing
            ' paragraph mark as the footer text check.
            Return App.ActiveDocument.Sections(Items.Item(0)).Headers(Items.Item(2)).Range.Text Like Items.Item(1)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActiveDocument.Sections(Items.Item(0)).Headers(Items.Item(2)).Range.Text)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
''' <summary>
''' Header counterpart of the footer alignment check.
''' </summary>
Public Class ヘッダー_配置
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "ヘッダー_配置"
        MyBase.m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 配置 As Word.WdParagraphAlignment, Optional ByVal インデックス As Word.WdHeaderFooterIndex = 1"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' A header whose paragraphs are aligned differently gives a mixed value here too, and
            ' the comparison fails.
            Return (App.ActiveDocument.Sections(Items.Item(0)).Headers(Items.Item(2)).Range.ParagraphFormat.Alignment = Items.Item(1))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActiveDocument.Sections(Items.Item(0)).Headers(Items.Item(2)).Range.ParagraphFormat.Alignment)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
''' <summary>
''' Column width of a table in the given document (a label sheet is a table).
''' </summary>
Public Class ラベル_幅
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "ラベル_幅"
        ' Unlike the header and footer checks, the first argument selects a document by its
        ' 1-based position in Documents instead of using the active document.
        MyBase.m_ArgmentsPattern判定 = "ByVal 文書番号 As Integer, ByVal テーブル番号 As Integer, ByVal 列番号 As Integer, ByVal 幅 As Single"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Each index is converted with CInt before use. The width in points is compared
            ' exactly, so "72" matches a column 72 points wide but not one of 72.05. A table with
            ' mixed cell widths makes Columns(n) throw, which yields False.
            Return (App.Documents(CInt(ArgmentsArray(0))).Tables(CInt(ArgmentsArray(1))).Columns(CInt(ArgmentsArray(2))).Width = ArgmentsArray(3))
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Passes the measured width so that a near miss can be seen.
            Return Get判定検査(Argments, App.Documents(CInt(ArgmentsArray(0))).Tables(CInt(ArgmentsArray(1))).Columns(CInt(ArgmentsArray(2))).Width)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
''' <summary>
''' Row height of a table in the given document (a label sheet is a table).
''' </summary>
Public Class ラベル_高さ
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "ラベル_高さ"
        ' Same document, table and index order as the width check, with a row number in place of
        ' the column number.
        MyBase.m_ArgmentsPattern判定 = "ByVal 文書番号 As Integer, ByVal テーブル番号 As Integer, ByVal 行番号 As Integer, ByVal 高さ As Single"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The row height in points is compared exactly. A table with vertically merged cells
            ' makes access to a single row throw, which yields False.
            Return (App.Documents(CInt(ArgmentsArray(0))).Tables(CInt(ArgmentsArray(1))).Rows(CInt(ArgmentsArray(2))).Height = ArgmentsArray(3))
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.Documents(CInt(ArgmentsArray(0))).Tables(CInt(ArgmentsArray(1))).Rows(CInt(ArgmentsArray(2))).Height)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
Public Class リサーチ_保護者による制限_Like
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "リサーチ_保護者による制限_Like"
        ' The single argument is a Like pattern for a value stored in the local machine registry,
        ' not for anything in a document.
        MyBase.m_ArgmentsPattern判定 = "ByVal vパスワード As String"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Starts empty so that a missing key or value is compared as an empty string.
            Dim val As String = ""

            Dim REG_VAL As Microsoft.Win32.RegistryKey

            ' OpenSubKey opens the key read-only and returns Nothing if it is absent, so a missing
            ' key ends in an empty value.
            REG_VAL = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Office\\12.0\\Common\\Research\\PC")

            ' Using accepts Nothing and then skips disposal, so the key is closed whenever it was
            ' opened, including when GetValue throws.
            Using REG_VAL
                If REG_VAL IsNot Nothing Then
                    ' When the value name is absent, GetValue returns the supplied default, so val
                    ' stays empty.
                    val = CStr(REG_VAL.GetValue("PD", ""))
                End If
            End Using

            ' When val is empty, the pattern "*" still matches while any pattern that needs a
            ' character does not, so "*" cannot tell an absent setting from a present one.
            Return val Like Items.Item(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Dim val As String = ""

            Dim REG_VAL As Microsoft.Win32.RegistryKey

            ' Repeats the read in 判定, so both methods must use the same key and value name for
            ' this report to show what 判定 compared.
            REG_VAL = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Office\\12.0\\Common\\Research\\PC")

            Using REG_VAL
                If REG_VAL IsNot Nothing Then
                    val = CStr(REG_VAL.GetValue("PD", ""))
                End If
            End Using

            Return Get判定検査(Argments, val)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
Public Class リスト数
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "リスト数"
        ' Items(1) inverts the check; the pattern declares False as its default.
        MyBase.m_ArgmentsPattern判定 = "ByVal vリスト数 As Integer, Optional ByVal 否定 As Boolean = False"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Example: with three lists in the active document, the arguments 3 give True, 3 with
            ' True give False, and 5 with True give True.
            If (Items.Item(1) = False) Then
                Return (App.ActiveDocument.Lists.Count = Items.Item(0))
            Else
                Return (App.ActiveDocument.Lists.Count <> Items.Item(0))
            End If
        Catch ex As Exception
            ' An exception yields False even in negated mode, so a failed read never counts as
            ' "not equal".
            Return False
        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Reports the plain count whatever the negation flag is.
            Return Get判定検査(Argments, App.ActiveDocument.Lists.Count)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try

    End Function

    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
Public Class ワードアート_スタイル
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "ワードアート_スタイル"
        ' Items(0) is a 1-based position in InlineShapes, so only shapes placed in line with text
        ' are counted and floating WordArt cannot be reached.
        MyBase.m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal スタイル As Microsoft.Office.Core.MsoPresetTextEffect"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' TextEffect holds WordArt settings. If the shape at that position is not WordArt, the
            ' access throws and the check returns False.
            Return (App.ActiveDocument.InlineShapes(Items.Item(0)).TextEffect.PresetTextEffect = Items.Item(1))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Passes the raw MsoPresetTextEffect value, so the report shows its number.
            Return Get判定検査(Argments, App.ActiveDocument.InlineShapes(Items.Item(0)).TextEffect.PresetTextEffect)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
Public Class ワードアート_フォントサイズ
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "ワードアート_フォントサイズ"
        MyBase.m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal フォントサイズ As Single"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Point sizes are compared exactly, so 36 matches a size of 36 but not 36.5.
            Return (App.ActiveDocument.InlineShapes(Items.Item(0)).TextEffect.FontSize = Items.Item(1))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' The size is converted with CStr before being reported, while the other checks in
            ' this file pass the raw value.
            Return Get判定検査(Argments, CStr(App.ActiveDocument.InlineShapes(Items.Item(0)).TextEffect.FontSize))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
Public Class ワードアート_フォント太字
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        MyBase.m_Office基準ID = "ワードアート_フォント太字"
        ' The expected value is an MsoTriState, where msoTrue is -1 and msoFalse is 0. Passing 1
        ' does not match a bold effect, because Word reports bold as msoTrue.
        MyBase.m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 判定 As Microsoft.Office.Core.MsoTriState"
        MyBase.m_ArgmentsPatternSetup = ""
        MyBase.m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' The comparison is numeric, so the expected argument must use the same MsoTriState
            ' numbers that FontBold returns.
            Return (App.ActiveDocument.InlineShapes(Items.Item(0)).TextEffect.FontBold = Items.Item(1))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Dim Items As System.Collections.ArrayList

        Try
            Items = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Reports the raw tri-state number, for example -1 for bold.
            Return Get判定検査(Argments, App.ActiveDocument.InlineShapes(Items.Item(0)).TextEffect.FontBold)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
End Namespace
