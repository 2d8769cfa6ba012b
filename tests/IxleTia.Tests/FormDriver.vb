Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia

''' <summary>What the form tests share: a form's members and handlers by name, and answers to what a handler opens.</summary>
Friend Module FormDriver

    Friend Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>A property (a designer's WithEvents control) or field, by name.</summary>
    Friend Function Member(target As Object, name As String) As Object
        Dim p = target.GetType.GetProperty(name, Flags)
        Return If(p IsNot Nothing, p.GetValue(target), target.GetType.GetField(name, Flags).GetValue(target))
    End Function

    Friend Function Member(Of T)(target As Object, name As String) As T
        Return CType(Member(target, name), T)
    End Function

    ''' <summary>Calls the event handler as its event would.</summary>
    Friend Sub Handler(target As Object, name As String, Optional e As EventArgs = Nothing)
        target.GetType.GetMethod(name, Flags).Invoke(target, {Nothing, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Runs the handler while a timer answers what it opens: a message box is read ("caption|text") and its first button
    ''' clicked; any other new window gets the next answer.
    ''' </summary>
    Friend Function Answering(handler As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim messages As New List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).ToArray
                                   If seen.Contains(f) OrElse Not f.Visible OrElse TypeOf f Is WaitingForm Then Continue For
                                   seen.Add(f)
                                   If f.GetType.Name = "MessageBoxForm" Then
                                       messages.Add(f.Text & "|" & CStr(Member(f, "msgbox_text")))
                                       CType(Member(f, "buttons"), Button())(0).PerformClick()
                                   ElseIf pending.Count > 0 Then
                                       pending.Dequeue()(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            handler()
        Finally
            t.Stop()
        End Try
        Return messages
    End Function

    ''' <summary>While it runs, each message box is answered OK (its text kept) and each other modal dialog handed to 応答.</summary>
    Friend Function 応答しながら(ByVal 処理 As Action, Optional ByVal 応答 As Action(Of Form) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).ToList
                                   If f.GetType.Name.Contains("MessageBox") Then
                                       shown.Add(CStr(Member(f, "msgbox_text")))
                                       f.DialogResult = DialogResult.OK
                                   ElseIf f.Modal AndAlso 応答 IsNot Nothing Then
                                       応答(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            処理()
        Finally
            t.Stop()
        End Try
        Return shown
    End Function

    ''' <summary>Ends the question's application, then closes the question screen.</summary>
    Friend Sub 閉じる(f As frm_問題)
        Try
            Dalrorio.App構造.App操作.終了()
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ''' <summary>A file dialog (Mono's) given the path and accepted.</summary>
    Friend Function FileName(file As String) As Action(Of Form)
        Return Sub(f)
                   Dim d = Member(f, "owner")
                   CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(d), ComboBox).Text = file
                   CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(d), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>A folder dialog (Mono's) given the folder and accepted.</summary>
    Friend Function Folder(path As String) As Action(Of Form)
        Return Sub(f)
                   Dim d = Member(f, "owner")
                   GetType(FolderBrowserDialog).GetField("selectedPath", Flags).SetValue(d, path)
                   CType(GetType(FolderBrowserDialog).GetField("okButton", Flags).GetValue(d), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>An input box given the text and accepted.</summary>
    Friend Function Input(text As String) As Action(Of Form)
        Return Sub(f)
                   Dim all = CommonCode.GetAllControls(f)
                   all.OfType(Of TextBox).First.Text = text
                   all.OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.OK).PerformClick()
               End Sub
    End Function

End Module
