' Each class here checks one layout or appearance property of a named control on an Access report
' or form. 判定 parses the argument string with CommonCode.GetArgments against the class's pattern
' and opens the report or form hidden through Access操作. It then reads the property late-bound
' through App and compares it with the parsed value, returning False on any exception. 判定検査 reads
' the same property without opening anything and hands the value, or the exception message, to
' Get判定検査. It therefore depends on the report or form already being open, for example from an
' earlier 判定 call.
Namespace Access基準
    ''' <summary>
    ''' Passes only when the report control's left position equals the given value exactly.
    ''' </summary>
    Public Class レポート_コントロール_左位置
        Inherits Office基準
        ''' <summary>
        ''' The pattern fixes the index order used below: element 0 is the expected position, 1 the
        ''' control name and 2 the report name. The setup and removal patterns stay empty.
        ''' </summary>
        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "レポート_コントロール_左位置"
            m_ArgmentsPattern判定 = "ByVal 位置 As Short, ByVal コントロール名 As String, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        ''' <summary>
        ''' Any exception maps to False. A missing report, a missing control name or a non-numeric
        ''' value therefore looks the same as a real mismatch.
        ''' </summary>
        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The report must be open before App.Reports can find it by name. It is opened
                ' hidden in print preview so nothing appears on screen.
                Access操作.レポートを開く(CType(Argments_(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcView.acViewPreview)
                ' Short.Parse turns "120" into 120, so a control whose left is 120 gives True.
                ' Text such as "abc" or "40000" (beyond Short's 32767) throws and ends in False.
                Return App.Reports(Argments_(2)).Controls(Argments_(1)).left = Short.Parse(CType(Argments_(0), String))

            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' No report is opened here, so the lookup only succeeds if 判定 or other code has already
        ''' opened it. Otherwise the exception text is reported instead of a value.
        ''' </summary>
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The current left value is converted to text so Get判定検査 can show it next to the
                ' original arguments.
                Return Get判定検査(Argments, CType(App.Reports(Argments_(2)).Controls(Argments_(1)).left, String))

            Catch ex As Exception
                ' On failure the exception message takes the place of the measured value.
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' Casts the application object held in m_Office構造 to the Access interop type. The property
        ''' reads below are late-bound on the objects it returns.
        ''' </summary>
        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
            End Get
        End Property

        ''' <summary>
        ''' Opening goes through the shared Dalrorio.App構造.App操作, not through m_Office構造, while
        ''' reading goes through App. Both must refer to the same Access instance for a check to see
        ''' the report it opened.
        ''' </summary>
        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

    ''' <summary>
    ''' A lower-bound check: passes when the control's width is at least the given value.
    ''' </summary>
    Public Class レポート_コントロール_幅_以上
        Inherits Office基準
        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "レポート_コントロール_幅_以上"
            ' Index 0 is the minimum width, 1 the control name, 2 the report name.
            m_ArgmentsPattern判定 = "ByVal 幅 As Short, ByVal コントロール名 As String, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.レポートを開く(CType(Argments_(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcView.acViewPreview)
                ' With a width of 1500 and an argument of "1440", 1500 >= 1440 gives True. An
                ' exactly equal width also passes.
                Return App.Reports(Argments_(2)).Controls(Argments_(1)).width >= Short.Parse(CType(Argments_(0), String))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the actual width, not the threshold, so a failing result can be compared
                ' by hand.
                Return Get判定検査(Argments, CType(App.Reports(Argments_(2)).Controls(Argments_(1)).width, String))

            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

    ''' <summary>
    ''' A lower-bound check on the control's top position within the report.
    ''' </summary>
    Public Class レポート_コントロール_上位置_以上
        Inherits Office基準
        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "レポート_コントロール_上位置_以上"
            m_ArgmentsPattern判定 = "ByVal 位置 As Short, ByVal コントロール名 As String, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Opened hidden in print preview, the same way as the other report checks, before
                ' the lookup.
                Access操作.レポートを開く(CType(Argments_(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcView.acViewPreview)
                ' A top of 300 passes for an argument of "300" or "250" but fails for "301".
                Return App.Reports(Argments_(2)).Controls(Argments_(1)).top >= Short.Parse(CType(Argments_(0), String))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Shows only the measured top value; the threshold appears only in the arguments
                ' passed along.
                Return Get判定検査(Argments, CType(App.Reports(Argments_(2)).Controls(Argments_(1)).top, String))

            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Form checks open the form in normal view rather than preview. This class requires the
    ''' control's font size to equal the given value exactly.
    ''' </summary>
    Public Class フォーム_コントロール_フォントサイズ
        Inherits Office基準
        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "フォーム_コントロール_フォントサイズ"
            m_ArgmentsPattern判定 = "ByVal フォントサイズ As Short, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The form must be open for App.Forms to resolve its name, so it is opened hidden
                ' first.
                Access操作.フォームを開く(CType(Argments_(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                ' An argument of "10" matches only a font size of exactly 10; there is no
                ' tolerance.
                Return App.Forms(Argments_(2)).Controls(Argments_(1)).fontsize = Short.Parse(CType(Argments_(0), String))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' If the form was never opened, App.Forms throws and the message is reported
                ' instead of a size.
                Return Get判定検査(Argments, CType(App.Forms(Argments_(2)).Controls(Argments_(1)).fontsize, String))

            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Compares a form control's background colour with an exact numeric value.
    ''' </summary>
    Public Class フォーム_コントロール_背景色
        Inherits Office基準
        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "フォーム_コントロール_背景色"
            ' The colour is declared as Integer rather than Short, so values above 32767 can be
            ' given.
            m_ArgmentsPattern判定 = "ByVal 色 As Integer, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(CType(Argments_(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                ' Integer.Parse accepts the full colour number. Any difference, however small,
                ' gives False.
                Return App.Forms(Argments_(2)).Controls(Argments_(1)).BackColor = Integer.Parse(CType(Argments_(0), String))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The colour is reported as its decimal number, in the same form the argument
                ' uses.
                Return Get判定検査(Argments, CType(App.Forms(Argments_(2)).Controls(Argments_(1)).BackColor, String))

            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Requires the form control's height to equal the given value exactly.
    ''' </summary>
    Public Class フォーム_コントロール_高さ
        Inherits Office基準
        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "フォーム_コントロール_高さ"
            m_ArgmentsPattern判定 = "ByVal 高さ As Short, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(CType(Argments_(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                ' For example, "600" passes only for a height of 600; 599 or 601 fail.
                Return App.Forms(Argments_(2)).Controls(Argments_(1)).height = Short.Parse(CType(Argments_(0), String))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the measured height for comparison with the expected value in the
                ' arguments.
                Return Get判定検査(Argments, CType(App.Forms(Argments_(2)).Controls(Argments_(1)).height, String))

            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Passes when the form control's width lies within a tolerance either side of a target width,
    ''' bounds included.
    ''' </summary>
    Public Class フォーム_コントロール_幅_誤差
        Inherits Office基準
        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "フォーム_コントロール_幅_誤差"
            ' This pattern has four parameters, so the indices shift: 0 is the tolerance, 1 the
            ' target width, 2 the control name and 3 the form name.
            m_ArgmentsPattern判定 = "ByVal 誤差 As Short, ByVal 幅 As Short, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The form name sits at index 3 here, unlike the three-argument checks where it is
                ' at index 2.
                Access操作.フォームを開く(CType(Argments_(3), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                ' The bounds are width minus tolerance and width plus tolerance. With 誤差 "50" and
                ' 幅 "2000" the range is 1950 to 2050, so a width of 2040 passes and 2060 fails.
                ' The non-short-circuit And evaluates both comparisons, reading Width twice.
                Return (App.Forms(Argments_(3)).Controls(Argments_(2)).Width >= CShort(Short.Parse(CType(Argments_(1), String)) - Short.Parse(CType(Argments_(0), String)))) And (App.Forms(Argments_(3)).Controls(Argments_(2)).Width <= CShort(Short.Parse(CType(Argments_(1), String)) + Short.Parse(CType(Argments_(0), String))))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Returns only the measured width; the tolerance and target width are not shown in
                ' the value.
                Return Get判定検査(Argments, CType(App.Forms(Argments_(3)).Controls(Argments_(2)).Width, String))

            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Requires the form control's left position to equal the given value exactly.
    ''' </summary>
    Public Class フォーム_コントロール_左位置
        Inherits Office基準
        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "フォーム_コントロール_左位置"
            m_ArgmentsPattern判定 = "ByVal 位置 As Short, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(CType(Argments_(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                ' Even a one-unit difference fails, since there is no tolerance as in the width
                ' check.
                Return App.Forms(Argments_(2)).Controls(Argments_(1)).left = Short.Parse(CType(Argments_(0), String))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The measured left value is reported as text, or the exception message if the
                ' form or control cannot be found.
                Return Get判定検査(Argments, CType(App.Forms(Argments_(2)).Controls(Argments_(1)).left, String))

            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Requires the form control's top position to equal the given value exactly.
    ''' </summary>
    Public Class フォーム_コントロール_上位置
        Inherits Office基準
        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "フォーム_コントロール_上位置"
            m_ArgmentsPattern判定 = "ByVal 位置 As Short, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(CType(Argments_(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                ' An argument of "0" passes only for a control placed at the very top of its
                ' section.
                Return App.Forms(Argments_(2)).Controls(Argments_(1)).top = Short.Parse(CType(Argments_(0), String))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reads top from an already open form; nothing is opened here.
                Return Get判定検査(Argments, CType(App.Forms(Argments_(2)).Controls(Argments_(1)).top, String))

            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

    ''' <summary>
    ''' A lower-bound check: passes when the form control's left position is at least the given
    ''' value.
    ''' </summary>
    Public Class フォーム_コントロール_左位置_以上
        Inherits Office基準
        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "フォーム_コントロール_左位置_以上"
            m_ArgmentsPattern判定 = "ByVal 位置 As Short, ByVal コントロール名 As String, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Access操作.フォームを開く(CType(Argments_(2), String), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcFormView.acNormal)
                ' A left of 500 passes for "500" or "400" and fails for "501". A negative argument
                ' such as "-1" always passes for a non-negative left.
                Return App.Forms(Argments_(2)).Controls(Argments_(1)).left >= Short.Parse(CType(Argments_(0), String))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Argments_ As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the measured left value so a failing lower-bound check can be inspected.
                Return Get判定検査(Argments, CType(App.Forms(Argments_(2)).Controls(Argments_(1)).left, String))

            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

End Namespace
