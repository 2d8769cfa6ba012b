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

    ' Whether the form's InitializeComponent makes a ComponentResourceManager (its designer reads a .resx).
    Private Shared Function ReadsResx(t As Type) As Boolean
        Dim m = t.GetMethod("InitializeComponent", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly, Nothing, Type.EmptyTypes, Nothing)
        Dim il = m?.GetMethodBody()?.GetILAsByteArray()
        If il Is Nothing Then Return False
        For i = 0 To il.Length - 5
            If il(i) <> &H73 Then Continue For ' newobj
            Try
                If t.Module.ResolveMethod(BitConverter.ToInt32(il, i + 1)).DeclaringType Is GetType(System.ComponentModel.ComponentResourceManager) Then Return True
            Catch ex As ArgumentException
            End Try
        Next
        Return False
    End Function

    ' Every form whose designer reads a .resx is created (the designer applies it there); creating it may fail
    ' only for reasons other than resources (constructors that need the running program: the simulation forms
    ' need a current question, SimulationTests builds them during one).
    <Fact>
    Public Sub EveryFormInTheBuildOpensWithItsResources()
        Dim failures As New List(Of String)
        Dim created = 0
        For Each t In Program.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso Not x.IsAbstract AndAlso ReadsResx(x) AndAlso
                                                   x.GetConstructor(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, Type.EmptyTypes, Nothing) IsNot Nothing)
            Try
                CType(Activator.CreateInstance(t, True), Form).Dispose()
                created += 1
            Catch ex As Exception When IsResourceError(ex)
                failures.Add(t.FullName & ": " & If(ex.InnerException, ex).Message)
            Catch ex As Exception
            End Try
        Next
        Assert.True(failures.Count = 0, String.Join(vbLf, failures))
        Assert.True(created >= 35, "forms created: " & created)

        ' The layout values come from the .resx: a button gets its text and size there.
        Using selecter = CType(Activator.CreateInstance(Program.GetType("IxleTia.リストSelecter"), True), Form)
            Dim ok = selecter.Controls.Find("OK_Button", True).Single()
            Assert.Equal("OK", ok.Text)
            Assert.True(ok.Width >= 80)
        End Using
    End Sub

    ' GetResourceString reads IxleTia.LocalizeResourceString.
    <Fact>
    Public Sub MessagesReadThroughGetResourceStringHaveTheirText()
        Dim read As Func(Of String, String) = Function(key) IxleTia.CommonCode.GetResourceString(key)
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
