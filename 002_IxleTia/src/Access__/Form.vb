' Checks one property of a control on an Access form against an expected value, using one Office基準
' subclass per property: column widths, row source (matched with Like), control type, name,
' Enabled and Locked. Column widths, row source and control type each come in a variant that finds
' the control by name and a "2" variant that finds it by numeric position. Every 判定 parses its
' argument string with the class's pattern, opens the named form hidden through
' Dalrorio.App構造.App操作, reads the property through the Access application held in m_Office構造, and
' compares it with the expected value. Every 判定検査 repeats the open and the read, but instead of
' comparing it passes the raw argument string and the observed value, or the exception message, to
' Get判定検査. Each method opens the form before it reads, and that order has to stay.
Imports Microsoft.Office.Interop

Namespace Access基準
    ''' <summary>
    ''' Column-width check that finds the control by its position in the form's Controls collection
    ''' rather than by its name.
    ''' </summary>
    Public Class フォーム_コントロール_列幅2
        Inherits Office基準
        ''' <summary>
        ''' Fills the base-class fields. The ID string is identical to the class name, and only the
        ''' 判定 pattern is non-empty.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_コントロール_列幅2"
            ' 判定 and 判定検査 read the parsed list by position, so the argument order matters: index 0
            ' is the expected widths, 1 is the control position and 2 is the form name. Reordering
            ' this pattern would swap them silently.
            m_ArgmentsPattern判定 = "ByVal 列幅 As String, ByVal コントロールID As Integer, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        ''' <summary>
        ''' Returns True only when the control's ColumnWidths equals the expected string. Any
        ''' failure on the way, such as an unknown form, a non-numeric control ID or an index past
        ''' the last control, ends in the catch and yields False rather than an error.
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                ' GetArgments splits the argument string according to m_ArgmentsPattern判定, and the
                ' results are read by index in the pattern's order.
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Access's Forms collection holds only open forms, so the form must be opened
                ' before the lookup below. It opens hidden so no window appears during grading.
                ' The open goes through Dalrorio.App構造 but the read goes through m_Office構造, so both
                ' must refer to the same Access instance or the lookup fails.
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                ' Integer.Parse turns the ID into a number so that Controls.Item does a positional
                ' lookup; left as a string such as "3", it would be looked up as a control named
                ' "3". The expected value must match the text Access reports for ColumnWidths
                ' character for character.
                Return App.Forms.Item(Argments_.Item(2)).Controls.Item(Integer.Parse(Argments_.Item(1))).ColumnWidths = Argments_.Item(0)
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Diagnostic counterpart of 判定. It reads the same property, but instead of comparing it
        ''' returns what Get判定検査 produces from the argument string and the actual value.
        ''' </summary>
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                Return Get判定検査(Argments, CType(App.Forms.Item(Argments_.Item(2)).Controls.Item(Integer.Parse(Argments_.Item(1))).ColumnWidths, String))
            Catch ex As Exception
                ' On failure the exception message takes the place of the value, so the caller
                ' sees why the lookup failed (for example a missing form or control) instead of a
                ' bare False.
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        ''' <summary>
        ''' Casts the base class's application object to Access.Application. If m_Office構造 holds
        ''' another kind of application, the cast throws; every use is inside a Try, so 判定 then
        ''' returns False.
        ''' </summary>
        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property
        ''' <summary>
        ''' Read from the shared Dalrorio.App構造 on every access and not cached, so it follows
        ''' whatever App操作 is current at call time.
        ''' </summary>
        Private ReadOnly Property Access操作() As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Same column-width check as フォーム_コントロール_列幅2, except that the control is found by name.
    ''' </summary>
    Public Class フォーム_コントロール_列幅
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_コントロール_列幅"
            m_ArgmentsPattern判定 = "ByVal 列幅 As String, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                ' Argments_.Item(1) goes to Controls.Item without conversion, so the control is
                ' looked up by name; a misspelled name throws and gives False.
                Return App.Forms.Item(Argments_.Item(2)).Controls.Item(Argments_.Item(1)).ColumnWidths = Argments_.Item(0)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                Return Get判定検査(Argments, CType(App.Forms.Item(Argments_.Item(2)).Controls.Item(Argments_.Item(1)).ColumnWidths, String))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property
        Private ReadOnly Property Access操作() As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Row-source check for a control found by position, where the expected value is a Like pattern
    ''' rather than an exact string.
    ''' </summary>
    Public Class フォーム_コントロール_値集合ソース2_Like
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_コントロール_値集合ソース2_Like"
            ' Index 0 is a pattern, not a literal, so any wildcard characters in it take effect
            ' when 判定 matches.
            m_ArgmentsPattern判定 = "ByVal ソース As String, ByVal コントロールID As Integer, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                ' The actual RowSource here and the expected pattern below both pass through
                ' SQL文よりセミコロン削除, so whatever it changes is applied equally to each side before
                ' matching.
                Dim dbSource_ = Access操作.SQL文よりセミコロン削除(App.Forms.Item(Argments_.Item(2)).Controls.Item(Integer.Parse(Argments_.Item(1))).RowSource)
                Dim ifSource = Access操作.SQL文よりセミコロン削除(Argments_.Item(0))
                ' VB Like treats *, ?, # and [ ] in ifSource as wildcards, so the SQL text is
                ' itself a pattern. An expected "SELECT * FROM 顧客" matches "SELECT 氏名, 住所 FROM
                ' 顧客", and a literal # or [ in the expected SQL must be written as [#] or [[] to
                ' match itself.
                Return dbSource_ Like ifSource
            Catch ex As Exception
                ' A missing form or control, or a bad control ID, all end here as a plain failed
                ' match.
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                Dim dbSource_ = Access操作.SQL文よりセミコロン削除(App.Forms.Item(Argments_.Item(2)).Controls.Item(Integer.Parse(Argments_.Item(1))).RowSource)
                ' Reports the row source after SQL文よりセミコロン削除, so the value shown is exactly the
                ' one that 判定 tests against the pattern.
                Return Get判定検査(Argments, dbSource_)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property
        Private ReadOnly Property Access操作() As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Name-keyed version of the Like row-source check above. The matching steps are identical,
    ''' wildcards included.
    ''' </summary>
    Public Class フォーム_コントロール_値集合ソース_Like
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_コントロール_値集合ソース_Like"
            m_ArgmentsPattern判定 = "ByVal ソース As String, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                ' Only the control lookup differs from the positional class: the name string goes
                ' straight to Controls.Item.
                Dim dbSource_ = Access操作.SQL文よりセミコロン削除(App.Forms.Item(Argments_.Item(2)).Controls.Item(Argments_.Item(1)).RowSource)
                Dim ifSource = Access操作.SQL文よりセミコロン削除(Argments_.Item(0))
                Return dbSource_ Like ifSource
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                Dim dbSource_ = Access操作.SQL文よりセミコロン削除(App.Forms.Item(Argments_.Item(2)).Controls.Item(Argments_.Item(1)).RowSource)
                Return Get判定検査(Argments, dbSource_)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property
        Private ReadOnly Property Access操作() As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Control-type check for a control found by position. The expected type is an AcControlType
    ''' value.
    ''' </summary>
    Public Class フォーム_コントロール_タイプ2
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_コントロール_タイプ2"
            m_ArgmentsPattern判定 = "ByVal タイプ As Access.AcControlType, ByVal コントロールID As Integer, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                ' ControlType is numeric, so the check passes only when both sides stand for the
                ' same number, for example 109 for acTextBox.
                Return App.Forms.Item(Argments_.Item(2)).Controls.Item(Integer.Parse(Argments_.Item(1))).ControlType = Argments_.Item(0)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                ' Converting to String gives the number, not the enum member's name, so a text box
                ' is reported as "109".
                Return Get判定検査(Argments, CType(App.Forms.Item(Argments_.Item(2)).Controls.Item(Integer.Parse(Argments_.Item(1))).ControlType, String))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property
        Private ReadOnly Property Access操作() As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Control-type check for a control found by name. Apart from the lookup it works like
    ''' フォーム_コントロール_タイプ2.
    ''' </summary>
    Public Class フォーム_コントロール_タイプ
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_コントロール_タイプ"
            m_ArgmentsPattern判定 = "ByVal タイプ As Access.AcControlType, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                Return App.Forms.Item(Argments_.Item(2)).Controls.Item(Argments_.Item(1)).ControlType = Argments_.Item(0)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                Return Get判定検査(Argments, CType(App.Forms.Item(Argments_.Item(2)).Controls.Item(Argments_.Item(1)).ControlType, String))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property
        Private ReadOnly Property Access操作() As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Name check keyed by control position. Here the position is the lookup and the name is the
    ''' expected value, which is why no name-keyed variant exists.
    ''' </summary>
    Public Class フォーム_コントロール_名前
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_コントロール_名前"
            m_ArgmentsPattern判定 = "ByVal 名前 As String, ByVal コントロール番号 As Integer, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                ' Passes when the control at the given position has the expected name. If a form's
                ' controls are reordered, this check can fail even though a control with that name
                ' still exists.
                Return App.Forms.Item(Argments_.Item(2)).Controls.Item(Integer.Parse(Argments_.Item(1))).Name = Argments_.Item(0)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                Return Get判定検査(Argments, CType(App.Forms.Item(Argments_.Item(2)).Controls.Item(Integer.Parse(Argments_.Item(1))).Name, String))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property
        Private ReadOnly Property Access操作() As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Checks whether a named control's Enabled property has the expected Boolean value.
    ''' </summary>
    Public Class フォーム_コントロール_使用可能
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_コントロール_使用可能"
            m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                ' The first argument is the expected Enabled state; the result is True only when
                ' the control's state equals it.
                Return App.Forms.Item(Argments_.Item(2)).Controls.Item(Argments_.Item(1)).Enabled = Argments_.Item(0)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                ' Converting a Boolean to String gives "True" or "False", and that is what Get判定検査
                ' receives.
                Return Get判定検査(Argments, CType(App.Forms.Item(Argments_.Item(2)).Controls.Item(Argments_.Item(1)).Enabled, String))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property
        Private ReadOnly Property Access操作() As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Same shape as フォーム_コントロール_使用可能, but it tests Locked, which controls whether the control's
    ''' data can be edited.
    ''' </summary>
    Public Class フォーム_コントロール_編集ロック
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_コントロール_編集ロック"
            m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                ' In Access, Locked and Enabled are separate properties, so a control can pass
                ' this check and fail the Enabled one, or the other way round.
                Return App.Forms.Item(Argments_.Item(2)).Controls.Item(Argments_.Item(1)).Locked = Argments_.Item(0)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(Argments_.Item(2), Access.AcWindowMode.acHidden, Access.AcFormView.acNormal)
                ' Reports "True" or "False" from Locked, or the exception message if the form or
                ' control cannot be reached.
                Return Get判定検査(Argments, CType(App.Forms.Item(Argments_.Item(2)).Controls.Item(Argments_.Item(1)).Locked, String))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property
        Private ReadOnly Property Access操作() As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property
    End Class
End Namespace
