using System;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Runtime.Serialization;
using Xunit;

namespace JalteLio.Tests {
    /// <summary>
    /// Runs JalteLio.exe copied into T (the program folder) under mono. HKLM (MONO_REGISTRY_PATH), HKCU and
    /// %APPDATA% (HOME) live in the test's own folder; S is the install source named by HKLM Source.
    /// Dalrorio.exe, and ValraDex.exe where a test checks the arguments, are a small recorder: after 1 s it
    /// writes its arguments to &lt;its name&gt;.args in the working folder, so the file exists at exit only if
    /// JalteLio waited. The hand-on tests use the real ValraDex.exe.
    /// </summary>
    public class JalteLioTests : IDisposable {
        readonly string Root = Path.Combine(Path.GetTempPath(), "JalteLio.Tests." + Guid.NewGuid().ToString("N"));
        string T => Path.Combine(Root, "T");
        string S => Path.Combine(Root, "S");
        string Hklm => Path.Combine(Root, "reg/LocalMachine/software/dalrorio/dalrorio12");
        string Hkcu => Path.Combine(Root, "home/.mono/registry/CurrentUser/software/dalrorio/dalrorio12");

        public JalteLioTests() {
            Directory.CreateDirectory(Path.Combine(T, "SyncTime"));
            Directory.CreateDirectory(S);
            Directory.CreateDirectory(Hklm);
            Directory.CreateDirectory(Hkcu);
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "JalteLio.exe"), Path.Combine(T, "JalteLio.exe"));
        }

        public void Dispose() => Directory.Delete(Root, true);

        void Recorder(string exe) {
            var r = new Microsoft.CSharp.CSharpCodeProvider().CompileAssemblyFromSource(new CompilerParameters { OutputAssembly = exe, GenerateExecutable = true },
                "class P{static void Main(string[] a){System.Threading.Thread.Sleep(1000);System.IO.File.WriteAllText(System.IO.Path.GetFileName(System.Reflection.Assembly.GetEntryAssembly().Location)+\".args\",string.Join(\" \",a));}}");
            Assert.Empty(r.Errors);
        }

        string Recorded(string name) {
            var f = Path.Combine(Root, name + ".args");
            return File.Exists(f) ? File.ReadAllText(f) : null;
        }

        // Copies the real updater's build output into the program folder; returns the repository root.
        string RealValraDex() {
            var repo = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../.."));
            foreach (var f in Directory.GetFiles(Path.Combine(repo, "004_ValraDex/src/bin/Debug/net48")))
                File.Copy(f, Path.Combine(T, Path.GetFileName(f)), true);
            return repo;
        }

        static void Dc<T>(string path, T value) {
            using (var f = File.Create(path)) new DataContractSerializer(typeof(T)).WriteObject(f, value);
        }

        void Run(string args) {
            var si = new ProcessStartInfo("mono", "\"" + Path.Combine(T, "JalteLio.exe") + "\" " + args) { WorkingDirectory = Root, UseShellExecute = false };
            si.EnvironmentVariables["MONO_IOMAP"] = "all";
            si.EnvironmentVariables["MONO_REGISTRY_PATH"] = Path.Combine(Root, "reg");
            si.EnvironmentVariables["HOME"] = Path.Combine(Root, "home");
            si.EnvironmentVariables.Remove("XDG_CONFIG_HOME");
            using (var p = Process.Start(si))
                if (!p.WaitForExit(60000)) { p.Kill(); Assert.Fail("JalteLio.exe did not exit (a message box?)"); }
        }

        [Fact]
        public void L1_NoArgument_StartsDalrorioAndWaits() {
            Recorder(Path.Combine(T, "Dalrorio.exe"));
            Run("");
            Assert.Equal("", Recorded("Dalrorio.exe"));
        }

        // The updater files come from Source only when its Program.SyncTime.xml is later than the
        // installed one; then ValraDex runs with MediaInstall or ProgramOnly, any other type starts nothing.
        [Theory]
        [InlineData("Install", "ProgramOnly", 2024, "ProgramOnly Install", "new")]
        [InlineData("Maintenance", "MediaInstall", 2020, "MediaInstall Maintenance", "old")]
        [InlineData("Install", "ServicePack", 2024, null, "new")]
        public void L2_InstallOrMaintenance_RefreshesUpdaterAndRunsValraDex(string arg, string type, int sourceYear, string valraDexArgs, string config) {
            File.WriteAllText(Path.Combine(Hklm, "values.xml"), "<values><value name=\"Source\" type=\"string\">" + S + "\\</value></values>");
            Dc(Path.Combine(S, "InstallSettings.xml"), new Dictionary<string, string> { { "InstallType", type } });
            Dc<DateTime?>(Path.Combine(S, "Program.SyncTime.xml"), new DateTime(sourceYear, 1, 1, 0, 0, 0, DateTimeKind.Utc));
            Dc<DateTime?>(Path.Combine(T, "SyncTime/Program.SyncTime.xml"), new DateTime(2020, 1, 1, 0, 0, 0, DateTimeKind.Utc));
            Recorder(Path.Combine(S, "ValraDex.exe"));
            File.Copy(Path.Combine(S, "ValraDex.exe"), Path.Combine(T, "ValraDex.exe"));
            File.WriteAllText(Path.Combine(S, "ValraDex.exe.config"), "new");
            File.WriteAllText(Path.Combine(T, "ValraDex.exe.config"), "old");
            Run(arg);
            Assert.Equal(config, File.ReadAllText(Path.Combine(T, "ValraDex.exe.config")));
            Assert.Equal(valraDexArgs, Recorded("ValraDex.exe"));
        }

        // The hand-on to the real updater: ValraDex.exe in the program folder installs the test package.
        [Fact]
        public void L2_Install_HandsOnToTheRealValraDex() {
            var package = Path.Combine(RealValraDex(), "tests/ValraDex.Tests/Package");
            File.WriteAllText(Path.Combine(Hklm, "values.xml"), "<values><value name=\"Source\" type=\"string\">" + package + "/</value></values>");
            Run("Install");
            Assert.True(File.Exists(Path.Combine(T, "Subjects.ini")));
            Assert.True(File.Exists(Path.Combine(T, "QuestionData/S03.QuestionData.xml")));
        }

        [Fact]
        public void L3_Uninstall_RemovesProgramFilesDataFoldersAndKeys() {
            // The real updater runs first and removes what only it installs (ResourceCorrect, CompletionExample).
            RealValraDex();
            foreach (var f in new[] { "Dalrorio.exe", "JalteLio.xml", "QuestionData/q.xml", "CommonData/c.xml", "LearningItems/l.xml", "SyncTime/x.xml", "ResourceCorrect/r.xml", "CompletionExample/e.xml" }) {
                Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(T, f)));
                File.WriteAllText(Path.Combine(T, f), "");
            }
            File.SetAttributes(Path.Combine(T, "QuestionData/q.xml"), FileAttributes.ReadOnly);
            var adminData = Path.Combine(Root, "home/.config/Dalrorio/Dalrorio12/DalrorioAdminData");
            Directory.CreateDirectory(adminData);
            Run("Uninstall");
            var left = Array.ConvertAll(Directory.GetFiles(T), Path.GetFileName);
            Array.Sort(left);
            Assert.Equal(new[] { "JalteLio.exe", "JalteLio.xml" }, left);
            Assert.Empty(Directory.GetDirectories(T));
            Assert.False(Directory.Exists(adminData) || Directory.Exists(Hklm) || Directory.Exists(Hkcu));
        }
    }
}
