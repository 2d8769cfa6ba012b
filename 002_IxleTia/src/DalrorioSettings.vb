''' <summary>
''' Applies a shared color theme to a control and everything inside it. The public entry points
''' choose a background color and an optional set of controls to skip. The private walker then
''' flattens the parent and all of its descendants and dispatches each one by type name to a routine
''' that sets its colors. The 関連問題 flag switches every routine from the passed background plus
''' DefaultForeColor to KanrenBackColor and KanrenForeColor. Buttons also get hover and leave
''' handlers through btn objects that remember the background chosen at setup. The Shared color
''' fields are read when each routine or handler runs, so changing them affects later calls and
''' later hover events.
''' </summary>
Public Class DalrorioSettings
    ''' <summary>
    ''' Win32 combo box message sent through SendMessage in ComboBox設定 to change the height of the
    ''' combo box's items.
    ''' </summary>
    Private Const CB_SETITEMHEIGHT As Integer = &H153

    Public Shared BaseColor1 As Color = Color.FromArgb(201, 188, 156)
    Public Shared BaseColor2 As Color = Color.FromArgb(121, 86, 52)
    Public Shared BaseColor3 As Color = Color.FromArgb(62, 58, 57)

    ''' <summary>
    ''' Copied from BaseColor2 once, at type initialization. Color is a structure, so assigning
    ''' BaseColor2 later does not change this field.
    ''' </summary>
    Public Shared DefaultBackColor As Color = BaseColor2
    Public Shared DefaultForeColor As Color = Color.White

    ''' <summary>
    ''' Replaces the caller's background whenever 関連問題 is True, for every handled control type and
    ''' for the form.
    ''' </summary>
    Public Shared KanrenBackColor As Color = Color.FromArgb(&HFF1C9797)
    Public Shared KanrenForeColor As Color = Color.White

    Public Shared MasterLevelA_BackColor As Color = Color.FromArgb(&HFF0080C0)
    Public Shared MasterLevelB_BackColor As Color = Color.FromArgb(&HFF006400)
    Public Shared MasterLevelC_BackColor As Color = Color.White

    Public Shared MasterLevelA_ForeColor As Color = Color.White
    Public Shared MasterLevelB_ForeColor As Color = Color.White
    Public Shared MasterLevelC_ForeColor As Color = Color.Black

    Public Shared Batsu_BackColor As Color = Color.FromArgb(&HFFDF0000)
    Public Shared Batsu_ForeColor As Color = Color.White

    ''' <summary>
    ''' Ansi declaration taking Integer wParam and lParam. Within this class it is called only for
    ''' the item-height message.
    ''' </summary>
    Private Declare Ansi Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Themes the whole tree under ParentControl with a background chosen by the caller and with no
    ''' exclusions.
    ''' </summary>
    Public Shared Sub Controlsカスタム設定(ByRef ParentControl As Control, ByVal CustomBackColor As Color, ByVal 関連問題 As Boolean)
        Controls設定(ParentControl, Nothing, CustomBackColor, 関連問題)
    End Sub

    ''' <summary>
    ''' Excluded controls are reduced to their Name values before the walk. Any control in the tree
    ''' that shares a name with an excluded one is therefore skipped too. A Nothing element in 例外
    ''' throws when its Name is read.
    ''' </summary>
    Public Shared Sub AllControls設定(ByRef ParentControl As Control, Optional ByVal 例外() As Control = Nothing, Optional ByVal 関連問題 As Boolean = False)
        If 例外 IsNot Nothing Then
            Controls設定(ParentControl, 例外.Select(Function(x) x.Name).ToArray, DefaultBackColor, 関連問題)
        Else
            Controls設定(ParentControl, Nothing, DefaultBackColor, 関連問題)
        End If
    End Sub

    ''' <summary>
    ''' Visits ParentControl first, then every descendant. Each control whose Name is not in 例外 is
    ''' recolored once, using BackColor or, when 関連問題 is True, the Kanren colors.
    ''' </summary>
    Private Shared Sub Controls設定(ByRef ParentControl As Control, ByVal 例外 As IEnumerable(Of String), ByVal BackColor As Color, ByVal 関連問題 As Boolean)
        Dim AllControls() As Control = GetAllControls(ParentControl)

        For i = 0 To AllControls.Length - 1
            Dim Control As Control = AllControls(i)

            Dim 例外判定 As Boolean = False

            If 例外 IsNot Nothing Then
                ' Linear scan of the exclusion names for every control, so the cost grows with
                ' tree size times the number of exclusions.
                For Each butai In 例外
                    If butai = Control.Name Then
                        例外判定 = True
                        Exit For
                    End If
                Next
            End If

            Dim FormType現行 As Type = GetType(Form)
            Dim ControlType現行 As Type = Control.GetType

            If 例外判定 = False Then
                ' Types derived from Form are routed to Form設定, which recolors ParentControl. A
                ' plain Form instance is not a subclass of Form, so it falls through to the name
                ' switch and matches no case.
                If ControlType現行.IsSubclassOf(FormType現行) = True Then
                    Form設定(ParentControl, 関連問題, BackColor)
                Else

                    ' Matching uses the exact runtime type name. A class derived from Button or
                    ' Label, for example, matches no case and keeps its colors. Its children are
                    ' still handled, because the flat list already contains them.
                    Select Case Control.GetType.Name
                        Case "Panel"
                            Panel設定({Control}, 関連問題, BackColor)

                        Case "Label"
                            Label設定({Control}, 関連問題, BackColor)

                        Case "LinkLabel"
                            LinkLabel設定({Control}, 関連問題, BackColor)

                        Case "Button"
                            Button設定({Control}, 関連問題, BackColor)

                        Case "CheckBox"
                            CheckBox設定({Control}, 関連問題, BackColor)

                        Case "CheckedListBox"
                            CheckedListBox設定({Control}, 関連問題, BackColor)

                        Case "PictureBox"
                            PictureBox設定({Control}, 関連問題, BackColor)

                        Case "TextBox"
                            TextBox設定({Control}, 関連問題, BackColor)

                        Case "RichTextBox"
                            RichTextBox設定({Control}, 関連問題, BackColor)

                        Case "ComboBox"
                            ComboBox設定({Control}, 関連問題, BackColor)

                        Case "GroupBox"
                            GroupBox設定({Control}, 関連問題, BackColor)

                        Case "RadioButton"
                            RadioButton設定({Control}, 関連問題, BackColor)

                    End Select
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns the parent followed by its descendants in depth-first, pre-order sequence. For a
    ''' Form holding a Panel that holds a Label, the result is {Form, Panel, Label}.
    ''' </summary>
    Private Shared Function GetAllControls(ByVal ParentControl As Control) As Control()
        Dim AllControls As New ArrayList
        AllControls.Add(ParentControl)
        AllControls.AddRange(GetChildrenControls(ParentControl))
        Return AllControls.ToArray(GetType(Control))
    End Function

    Private Shared Function GetChildrenControls(ByVal ParentControl As Control) As Control()
        Dim ChildrenControls As New ArrayList
        For Each Control As Control In ParentControl.Controls
            ChildrenControls.Add(Control)
            ' Each child is added before its own children, which keeps the order pre-order.
            ' Recursion depth equals the nesting depth of the tree.
            ChildrenControls.AddRange(GetChildrenControls(Control))
        Next
        Return ChildrenControls.ToArray(GetType(Control))
    End Function

    Private Shared Sub Form設定(ByRef Form As Form, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        ' Only the background is set. The form's ForeColor is left unchanged.
        If 関連問題 = False Then
            Form.BackColor = BackColor
        Else
            Form.BackColor = KanrenBackColor
        End If
    End Sub

    Private Shared Sub Panel設定(ByRef Panel() As Panel, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        For Each Control In Panel
            If 関連問題 = False Then
                Control.BackColor = BackColor
            Else
                Control.BackColor = KanrenBackColor
            End If
        Next
    End Sub

    Private Shared Sub Label設定(ByRef Label() As Label, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        For Each Control In Label
            If 関連問題 = False Then
                Control.BackColor = BackColor
                Control.ForeColor = DefaultForeColor
            Else
                Control.BackColor = KanrenBackColor
                Control.ForeColor = KanrenForeColor
            End If
        Next
    End Sub

    Private Shared Sub LinkLabel設定(ByRef LinkLabel() As LinkLabel, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        For Each Control In LinkLabel
            If 関連問題 = False Then
                Control.BackColor = BackColor
                Control.ForeColor = DefaultForeColor
                Control.LinkColor = DefaultForeColor
            Else
                Control.BackColor = KanrenBackColor
                Control.ForeColor = KanrenForeColor
                Control.LinkColor = KanrenForeColor
            End If
        Next
    End Sub

    Private Shared Sub Button設定(ByRef Button() As Button, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        ' A new collection is built on every call. It holds one btn per button, so the handler
        ' targets share the lifetime of the buttons' event subscriptions.
        Dim btns As New btns

        For i = 0 To Button.Length - 1
            Dim _btn As New btn

            _btn.kanren = 関連問題
            _btn.par = Button(i)
            _btn.BackColor = BackColor
            btns.Add(_btn)

            ' btns(i) is the btn added just above, because exactly one item is added per iteration
            ' starting from an empty collection. Each button's handlers are bound to its own btn.
            AddHandler Button(i).MouseHover, AddressOf btns(i).MyHover
            AddHandler Button(i).MouseLeave, AddressOf btns(i).MyLeave

            If 関連問題 = False Then
                Button(i).BackColor = BackColor
                Button(i).ForeColor = DefaultForeColor
            Else
                Button(i).BackColor = KanrenBackColor
                Button(i).ForeColor = KanrenForeColor
            End If

        Next
    End Sub

    Private Shared Sub CheckBox設定(ByRef CheckBox() As CheckBox, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        ' Only the foreground changes. The background stays as it was, whatever BackColor is
        ' passed.
        For Each Control In CheckBox
            If 関連問題 = False Then
                Control.ForeColor = DefaultForeColor
            Else
                Control.ForeColor = KanrenForeColor
            End If
        Next
    End Sub

    Private Shared Sub CheckedListBox設定(ByRef CheckedListBox() As CheckedListBox, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        ' As with CheckBox, only ForeColor is set here.
        For Each Control In CheckedListBox
            If 関連問題 = False Then
                Control.ForeColor = DefaultForeColor
            Else
                Control.ForeColor = KanrenForeColor
            End If
        Next
    End Sub

    Private Shared Sub PictureBox設定(ByRef PictureBox() As PictureBox, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        For Each Control In PictureBox
            If 関連問題 = False Then
                Control.BackColor = BackColor
            Else
                Control.BackColor = KanrenBackColor
            End If
        Next
    End Sub

    Private Shared Sub TextBox設定(ByRef TextBox() As TextBox, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        For Each Control In TextBox
            If 関連問題 = False Then
                Control.BackColor = BackColor
                Control.ForeColor = DefaultForeColor
            Else
                Control.BackColor = KanrenBackColor
                Control.ForeColor = KanrenForeColor
            End If
            ' The border is removed in both modes, so text boxes appear flush with the themed
            ' background.
            Control.BorderStyle = BorderStyle.None
        Next
    End Sub

    Private Shared Sub RichTextBox設定(ByRef TextBox() As RichTextBox, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        ' Same color rules as TextBox設定, including removal of the border in both modes.
        For Each Control In TextBox
            If 関連問題 = False Then
                Control.BackColor = BackColor
                Control.ForeColor = DefaultForeColor
            Else
                Control.BackColor = KanrenBackColor
                Control.ForeColor = KanrenForeColor
            End If
            Control.BorderStyle = BorderStyle.None
        Next
    End Sub

    Private Shared Sub ComboBox設定(ByRef ComboBox() As ComboBox, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        For Each Control In ComboBox
            If 関連問題 = False Then
                Control.BackColor = BackColor
                Control.ForeColor = DefaultForeColor
            Else
                Control.BackColor = KanrenBackColor
                Control.ForeColor = KanrenForeColor
            End If
            ' Reading Handle creates the window handle if it does not exist yet. The message then
            ' sets the item height to 20 pixels, with wParam 0 selecting the list items.
            SendMessage(Control.Handle, CB_SETITEMHEIGHT, 0, 20)
        Next
    End Sub

    Private Shared Sub GroupBox設定(ByRef GroupBox() As GroupBox, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        For Each Control In GroupBox
            If 関連問題 = False Then
                Control.BackColor = BackColor
                Control.ForeColor = DefaultForeColor
            Else
                Control.BackColor = KanrenBackColor
                Control.ForeColor = KanrenForeColor
            End If
        Next
    End Sub

    Private Shared Sub RadioButton設定(ByRef RadioButton() As RadioButton, ByVal 関連問題 As Boolean, ByVal BackColor As Color)
        For Each Control In RadioButton
            If 関連問題 = False Then
                Control.BackColor = BackColor
                Control.ForeColor = DefaultForeColor
            Else
                Control.BackColor = KanrenBackColor
                Control.ForeColor = KanrenForeColor
            End If
        Next
    End Sub

    ''' <summary>
    ''' Typed wrapper over CollectionBase that holds the btn objects created by Button設定.
    ''' </summary>
    Private Class btns
        Inherits CollectionBase

        Public Sub New()

        End Sub

        Default Public Property Item(ByVal ID As Integer) As btn
            Get
                ' The stored Object is converted back to btn. An ID outside 0 to Count-1 throws.
                Return List(ID)
            End Get
            Set(ByVal value As btn)
                List(ID) = value
            End Set
        End Property

        Public Sub Add(File As btn)
            List.Add(File)
        End Sub

    End Class

    ''' <summary>
    ''' Per-button hover state. It holds the button, the background chosen at setup and the 関連問題
    ''' flag in force when the handlers were attached.
    ''' </summary>
    Private Class btn
        Public Property BackColor As Color
        Public Property par As Button
        Public Property kanren As Boolean

        ''' <summary>
        ''' On hover, foreground and background are swapped. In normal mode the background becomes
        ''' DefaultForeColor and the text takes the stored BackColor. In Kanren mode the two Kanren
        ''' colors trade places.
        ''' </summary>
        Public Sub MyHover()
            If kanren = False Then
                par.BackColor = DefaultForeColor
                par.ForeColor = BackColor
            Else
                par.BackColor = KanrenForeColor
                par.ForeColor = KanrenBackColor
            End If
        End Sub
        ''' <summary>
        ''' Restores the colors Button設定 applied: the stored BackColor with DefaultForeColor, or the
        ''' Kanren pair. Shared fields are read at the moment of the event, so if they have been
        ''' changed since setup, the new values are what gets restored.
        ''' </summary>
        Public Sub MyLeave()
            If kanren = False Then
                par.BackColor = BackColor
                par.ForeColor = DefaultForeColor
            Else
                par.BackColor = KanrenBackColor
                par.ForeColor = KanrenForeColor
            End If
        End Sub
    End Class

End Class
