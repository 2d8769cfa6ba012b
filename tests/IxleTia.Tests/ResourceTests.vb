Imports System.Reflection
Imports System.Resources
Imports System.Windows.Forms

' Resources of Dalrorio.exe: the forms' .resx, LocalizeResourceString and My.Resources.
Public Class ResourceTests

    Private Shared ReadOnly Program As Assembly = GetType(IxleTia.ListViewItemComparer).Assembly

    Private Shared Function IsResourceError(ex As Exception) As Boolean
        While ex IsNot Nothing
            If TypeOf ex Is MissingManifestResourceException Then Return True
            ex = ex.InnerException
        End While
        Return False
    End Function

    ' Every form in the build is created (its designer applies its .resx there) and shown once.
    ' A constructor may not fail at all; Show may fail only for reasons other than resources
    ' (Load handlers that need the running program).
    <Fact>
    Public Sub EveryFormInTheBuildOpensWithItsResources()
        Dim failures As New List(Of String)
        Dim shown = 0
        For Each t In Program.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso Not x.IsAbstract AndAlso
                                                   x.GetConstructor(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, Type.EmptyTypes, Nothing) IsNot Nothing)
            Dim f As Form
            Try
                f = CType(Activator.CreateInstance(t, True), Form)
            Catch ex As Exception
                failures.Add(t.Name & ": " & If(ex.InnerException, ex).ToString())
                Continue For
            End Try
            Try
                f.Show()
                Application.DoEvents()
                shown += 1
            Catch ex As Exception When IsResourceError(ex)
                failures.Add(t.Name & ": " & ex.ToString())
            Catch ex As Exception
            Finally
                f.Dispose()
            End Try
        Next
        Assert.Empty(failures)
        Assert.True(shown >= 35, "forms shown: " & shown)

        ' The layout values come from the .resx: a button gets its text and size there.
        Using selecter = CType(Activator.CreateInstance(Program.GetType("IxleTia.リストSelecter"), True), Form)
            Dim ok = selecter.Controls.Find("OK_Button", True).Single()
            Assert.Equal("OK", ok.Text)
            Assert.True(ok.Width >= 80)
        End Using
    End Sub

    ' GetResourceString reads IxleTia.LocalizeResourceString; with CommonCode.GetResourceString
    ' not in the build yet, the same ResourceManager it builds is used.
    <Fact>
    Public Sub MessagesReadThroughGetResourceStringHaveTheirText()
        Dim commonCode = Program.GetType("IxleTia.CommonCode")
        Dim getString = commonCode?.GetMethod("GetResourceString")
        Dim read As Func(Of String, String)
        If getString IsNot Nothing Then
            read = Function(key) CStr(getString.Invoke(Nothing, New Object() {key, "IxleTia.LocalizeResourceString"}))
        Else
            Dim rm As New ResourceManager("IxleTia.LocalizeResourceString", Program)
            read = Function(key) rm.GetString(key)
        End If
        Assert.Equal("インターネットに接続されている必要があります。接続を確認してから、もう一度お試しください。", read("r161119094251350"))
        ' The study-mode combo is matched back by text, so each mode has its own text.
        Dim modes = {"r161116125850575", "r161116125915517", "r161116125939206", "r161116130014779", "r161116130036936"}.Select(read).ToArray()
        Assert.Equal(5, modes.Distinct().Count())
        Assert.DoesNotContain(Nothing, modes)
    End Sub

    <Fact>
    Public Sub MyResourcesHoldTheMarksAndTheIcon()
        Dim res = Program.GetType("IxleTia.My.Resources.Resources")
        Dim maru = CType(res.GetProperty("Maru_B", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), Drawing.Bitmap)
        Assert.Equal(New Drawing.Size(104, 112), maru.Size)
        Assert.NotNull(res.GetProperty("DalrorioIcon", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing))
    End Sub

End Class
