/*
 * Acts as a launcher and installer front end that picks its job from its first command-line
 * argument. With no argument it starts Dalrorio.exe beside itself. With Install or Maintenance it
 * refreshes the ValraDex updater files from the install source and hands the job to ValraDex. With
 * Uninstall it runs ValraDex's uninstall and then wipes the program folder, the data folders and
 * the registry keys. GetPath turns each Path value into a concrete location: target paths hang off
 * the launcher's own startup folder, and source paths come from GetSourcePath. Most helpers
 * swallow or rewrap their errors, and Main's outer catch shows what remains in a message box.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace JalteLio {
    /// <summary>
    /// Marked as a Visual Basic standard module, so every member is static and is called without an
    /// instance.
    /// </summary>
    [global::Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    internal sealed class Module1 {
        /// <summary>
        /// ソースが複雑な感じで、まず正しいか分からない
        /// 少なくともインストール、更新、沈黙インストールは確認済み
        /// </summary>
        private static string TestSource;

        /// <summary>
        /// テストモードを使用する場合はTrue
        /// DEBUG/RELEASE
        /// </summary>
        private static bool TestMode = false;

        /// <summary>
        /// Replaces the real command line when TestMode is on, so it must be one of the words Main
        /// acts on (Install, Maintenance, Uninstall); any other word ends Main without doing
        /// anything.
        /// </summary>
        private static object TestCmdArg = "Install";

        /// <summary>
        /// Entry point. The single-threaded apartment is needed because test mode opens a
        /// FolderBrowserDialog and uninstall shows a form. Only the first argument is read, and it
        /// is compared case-sensitively; an unknown first argument matches no branch and the
        /// program exits silently.
        /// </summary>
        [STAThread()]
        public static void Main(string[] CmdArgs) {
            try {
                if (TestMode) {
                    CmdArgs = new string[] { Conversions.ToString(TestCmdArg) };
                    var f = new FolderBrowserDialog();
                    f.Description = "ソースが含まれているパッケージフォルダを指定してください";
                    // The last chosen folder is remembered under the HKCU key ProductName +
                    // "Staff" and offered as the dialog's start path. When no value is stored yet
                    // it falls back to the user's Documents folder; cancelling the dialog ends
                    // Main.
                    f.SelectedPath = Conversions.ToString(Module1.レジストリ読み込み("Software\\Dalrorio\\" + ProductName + "Staff", "JalteLioTestSource", Environment.GetFolderPath(Environment.SpecialFolder.Personal), レジストリ種別.CurrentUser));
                    if (f.ShowDialog() != DialogResult.OK)
                        return;
                    Module1.レジストリ書き込み("Software\\Dalrorio\\" + ProductName + "Staff", "JalteLioTestSource", f.SelectedPath, レジストリ種別.CurrentUser);
                    TestSource = f.SelectedPath;
                }

                // With no arguments the launcher only starts Dalrorio.exe from its own folder, and
                // it blocks until that program exits because プログラムを実行 waits on WaitForExit.
                if (CmdArgs.Length == 0) {
                    if (System.IO.File.Exists(Module1.GetPath(Path.Dalrorio_exe)))
                        Module1.プログラムを実行(Module1.GetPath(Path.Dalrorio_exe));
                    else
                        Interaction.MsgBox("Dalrorio.exeが見つかりません", Constants.vbInformation);
                } else {
                    {
                        var withBlock = CmdArgs[0];
                        // インストールか更新
                        if (Operators.CompareString(withBlock, "Install", false) == 0 | Operators.CompareString(withBlock, "Maintenance", false) == 0) {
                            // InstallSettings.xml in the source folder must exist and deserialize
                            // as a string dictionary. A missing file throws from FileMode.Open,
                            // and the error ends in the outer message box.
                            var Settings = Module1.DataContract非シリアル化<Dictionary<string, string>>(Module1.GetPath(Path.InstallSettings_xml_Source));
                            // When there is no InstallType entry, FirstOrDefault yields a default
                            // pair whose Value is null, so the switch below matches no case and
                            // ValraDex is not started.
                            var InstallType = Settings.Where(((Func<KeyValuePair<string, string>, bool>)(x => Operators.CompareString(x.Key, "InstallType", false) == 0)))
                            .FirstOrDefault().Value;
                            // The updater counts as out of date unless ValraDex.exe is already in
                            // the target folder and the target Program.SyncTime.xml holds a
                            // timestamp that the source one does not exceed.
                            bool UpdaterOutOfDate;
                            if (!System.IO.File.Exists(Module1.GetPath(Path.ValraDex_exe_Target))) {
                                UpdaterOutOfDate = true;
                            } else if (System.IO.File.Exists(Module1.GetPath(Path.Program_SyncTime_xml_Target))) {
                                var DalrorioInstallerVer = Module1.DataContract非シリアル化<Nullable<DateTime>>(Module1.GetPath(Path.Program_SyncTime_xml_Target));
                                if (!DalrorioInstallerVer.HasValue) {
                                    UpdaterOutOfDate = true;
                                } else {
                                    // Only a strictly later source timestamp forces the copy, so
                                    // equal times keep the installed updater. A null source value
                                    // becomes DateTime.MinValue and never wins, while a missing
                                    // source file throws and aborts the whole command.
                                    UpdaterOutOfDate = DateTime.Compare(Module1.DataContract非シリアル化<Nullable<DateTime>>(Module1.GetPath(Path.Program_SyncTime_xml_Source)).GetValueOrDefault(), DalrorioInstallerVer.GetValueOrDefault()) > 0 ? true : false;
                                }
                            } else {
                                UpdaterOutOfDate = true;
                            }

                            // The files are copied before ValraDex runs so that the updater
                            // started next is the refreshed copy. An absent source file is
                            // skipped, but a failed copy throws ArgumentException and stops
                            // everything before ValraDex is launched.
                            if (UpdaterOutOfDate) {
                                // 更新に必要なファイルをコピーします
                                存在すればコピー(Module1.GetPath(Path.ValraDex_exe_Source), Module1.GetPath(Path.ValraDex_exe_Target));
                                存在すればコピー(Module1.GetPath(Path.ValraDex_config_Source), Module1.GetPath(Path.ValraDex_config_Target));
                                存在すればコピー(Module1.GetPath(Path.ValraDex_xml_Source), Module1.GetPath(Path.ValraDex_xml_Target));
                                存在すればコピー(Module1.GetPath(Path.Ionic_Zip_dll_Source), Module1.GetPath(Path.Ionic_Zip_dll_Target));
                                存在すればコピー(Module1.GetPath(Path.StorageClient_dll_Source), Module1.GetPath(Path.StorageClient_dll_Target));
                            }
                            // ValraDex receives the install type followed by the original
                            // argument, for example "MediaInstall Maintenance"; any other
                            // InstallType value launches nothing.
                            switch (InstallType) {
                                case "MediaInstall":
                                    Module1.プログラムを実行(Module1.GetPath(Path.ValraDex_exe_Target), "MediaInstall " + CmdArgs[0]);
                                    break;
                                case "ProgramOnly":
                                    Module1.プログラムを実行(Module1.GetPath(Path.ValraDex_exe_Target), "ProgramOnly " + CmdArgs[0]);
                                    break;
                            }
                        } else if (Operators.CompareString(withBlock, "Uninstall", false) == 0) {
                            // Show plus DoEvents lets the waiting form paint before the thread
                            // blocks on ValraDex's uninstall. No message loop runs during the
                            // later steps, so every status change is followed by Refresh.
                            var formWaiting = new WaitingForm();
                            try {
                                formWaiting.Show();
                                Application.DoEvents();
                                Module1.プログラムを実行(Module1.GetPath(Path.ValraDex_exe_Target), "Uninstall");
                                // Only files lying directly in the startup folder are deleted, not
                                // its subfolders. Names are matched exactly and case-sensitively
                                // against this list, so the launcher's own three files stay.
                                string[] ExceptFile = new string[] { "JalteLio.exe", "JalteLio.exe.config", "JalteLio.xml" };
                                // テストソースの場合はLauncherがTargetにコピーされているので、それだけは避ける。また、なぞのAddInsが入っている
                                foreach (string file in System.IO.Directory.GetFiles(Module1.GetPath(Path.Target))) {
                                    string filename = new System.IO.FileInfo(file).Name;
                                    if (!(Array.IndexOf(ExceptFile, filename) > -1))
                                        System.IO.File.Delete(file);
                                }

                                // Each data folder has its read-only flags cleared and is then
                                // deleted recursively; a folder that does not exist is skipped
                                // without error.
                                formWaiting.msg.Text = "削除しています：QuestionData";
                                formWaiting.Refresh();
                                Module1.フォルダを根こそぎ削除(Module1.GetPath(Path.QuestionData));
                                formWaiting.msg.Text = "削除しています：CommonData";
                                formWaiting.Refresh();
                                Module1.フォルダを根こそぎ削除(Module1.GetPath(Path.CommonData));
                                formWaiting.msg.Text = "削除しています：LearningItems";
                                formWaiting.Refresh();
                                Module1.フォルダを根こそぎ削除(Module1.GetPath(Path.LearningItems));
                                formWaiting.msg.Text = "削除しています：Demo";
                                formWaiting.Refresh();
                                Module1.フォルダを根こそぎ削除(Module1.GetPath(Path.Demo));
                                formWaiting.msg.Text = "削除しています：Guide";
                                formWaiting.Refresh();
                                Module1.フォルダを根こそぎ削除(Module1.GetPath(Path.Guide));
                                formWaiting.msg.Text = "削除しています：Resource";
                                formWaiting.Refresh();
                                Module1.フォルダを根こそぎ削除(Module1.GetPath(Path.Resource));
                                formWaiting.msg.Text = "削除しています：Simulation";
                                formWaiting.Refresh();
                                Module1.フォルダを根こそぎ削除(Module1.GetPath(Path.Simulation));
                                formWaiting.msg.Text = "削除しています：Instruction";
                                formWaiting.Refresh();
                                Module1.フォルダを根こそぎ削除(Module1.GetPath(Path.Instruction));
                                formWaiting.msg.Text = "削除しています：Synctime";
                                formWaiting.Refresh();
                                Module1.フォルダを根こそぎ削除(Module1.GetPath(Path.SyncTime));
                                formWaiting.msg.Text = "削除しています：AdminDatae";
                                formWaiting.Refresh();
                                // AdminData is the only folder removed outside the startup folder;
                                // it lives under the user's roaming application data.
                                Module1.フォルダを根こそぎ削除(Module1.GetPath(Path.AdminData));
                                // これアドミン権限要らなかった
                                formWaiting.msg.Text = "削除しています：レジストリ(CurrentUser)";
                                formWaiting.Refresh();
                                // Deleting ProductName under HKCU removes the JalteLioTestSource
                                // value as well, because that value lives in the "ProductName +
                                // Staff" key.
                                Module1.レジストリキー削除("SOFTWARE\\Dalrorio", ProductName, レジストリ種別.CurrentUser);
                                formWaiting.msg.Text = "削除しています：レジストリ(LocalMachine)";
                                formWaiting.Refresh();
                                // HKLMのSOFTWARE\WOW6432NODE\Dalrorio
                                Module1.レジストリキー削除("SOFTWARE\\Dalrorio", ProductName, レジストリ種別.LocalMachine);
                                formWaiting.Close();
                            } catch (Exception ex) {
                                // A failure anywhere in the uninstall sequence shows its message
                                // and stack trace and closes the form; the steps after the failing
                                // one are not run.
                                Interaction.MsgBox(ex.Message + "\r\n" + ex.StackTrace, MsgBoxStyle.SystemModal);
                                formWaiting.Close();
                            }
                        }
                    }
                }
            } catch (Exception ex) {
                Interaction.MsgBox(ex.Message + "\r\n" + ex.StackTrace, MsgBoxStyle.SystemModal);
            }
        }

        /// <summary>
        /// Names every location the launcher works with. GetPath has a case for each member, so its
        /// empty-string default is reached only by casting an integer outside this set.
        /// </summary>
        public enum Path : int {
            Target = 0     // 遅くともコピー先がどこになるかは決まってる
            ,
            CommonData,
            LearningItems,
            Demo,
            Guide,
            Resource,
            Simulation,
            Instruction,
            QuestionData,
            SyncTime,
            ValraDex_exe_Source     // インストーラ内部でValraDexがExe化するようになったのでそのパスフロートも入っているから。
            ,
            ValraDex_config_Source,
            ValraDex_xml_Source,
            ValraDex_exe_Target,
            ValraDex_config_Target,
            ValraDex_xml_Target,
            Dalrorio_exe,
            Program_SyncTime_xml_Source,
            Program_SyncTime_xml_Target,
            InstallSettings_xml_Source,
            Ionic_Zip_dll_Source,
            Ionic_Zip_dll_Target,
            StorageClient_dll_Source,
            StorageClient_dll_Target,
            AdminData
        }

        // ランチャーが結構こっちのターゲットパスを参照することがあったので
        public static string GetPath(Path Path) {
            // Folder entries are the startup folder plus a fixed subfolder name, and target files
            // sit in the startup folder itself. Source entries append the file name directly to
            // GetSourcePath, so the source value must already end in a backslash: a Source of
            // C:\Pkg\ gives C:\Pkg\ValraDex.exe.
            switch (Path) {
                case Path.Target: {
                        return Application.StartupPath;
                    }

                case Path.CommonData: {
                        return GetPath(Path.Target) + "\\CommonData";
                    }

                case Path.LearningItems: {
                        return GetPath(Path.Target) + "\\LearningItems";
                    }

                case Path.Demo: {
                        return GetPath(Path.Target) + "\\Demo";
                    }

                case Path.Guide: {
                        return GetPath(Path.Target) + "\\Guide";
                    }

                case Path.Resource: {
                        return GetPath(Path.Target) + "\\Resource";
                    }

                case Path.Simulation: {
                        return GetPath(Path.Target) + "\\Simulation";
                    }

                case Path.Instruction: {
                        return GetPath(Path.Target) + "\\Instruction";
                    }

                case Path.QuestionData: {
                        return GetPath(Path.Target) + "\\QuestionData";
                    }

                case Path.SyncTime: {
                        return GetPath(Path.Target) + "\\SyncTime";
                    }

                case Path.Dalrorio_exe: {
                        return System.IO.Path.Combine(Application.StartupPath, "Dalrorio.exe");
                    }

                case Path.ValraDex_exe_Source: {
                        return Conversions.ToString(GetSourcePath() + "ValraDex.exe");
                    }

                case Path.ValraDex_config_Source: {
                        return Conversions.ToString(GetSourcePath() + "ValraDex.exe.config");
                    }

                case Path.ValraDex_xml_Source: {
                        return Conversions.ToString(GetSourcePath() + "ValraDex.xml");
                    }

                case Path.ValraDex_exe_Target: {
                        return System.IO.Path.Combine(Application.StartupPath, "ValraDex.exe");
                    }

                case Path.ValraDex_config_Target: {
                        return Application.StartupPath + "\\ValraDex.exe.config";
                    }

                case Path.ValraDex_xml_Target: {
                        return Application.StartupPath + "\\ValraDex.xml";
                    }

                case Path.Program_SyncTime_xml_Source: {
                        return Conversions.ToString(GetSourcePath() + "Program.SyncTime.xml");
                    }

                case Path.Program_SyncTime_xml_Target: {
                        // The target timestamp file sits inside the SyncTime folder, so deleting
                        // that folder during uninstall makes the next Install treat the updater as
                        // out of date.
                        return Application.StartupPath + "\\SyncTime\\Program.SyncTime.xml";
                    }

                case Path.InstallSettings_xml_Source: {
                        return Conversions.ToString(GetSourcePath() + "InstallSettings.xml");
                    }

                case Path.Ionic_Zip_dll_Source: {
                        return Conversions.ToString(GetSourcePath() + "Ionic.Zip.dll");
                    }

                case Path.Ionic_Zip_dll_Target: {
                        return Application.StartupPath + "\\Ionic.Zip.dll";
                    }

                case Path.StorageClient_dll_Source: {
                        return Conversions.ToString(GetSourcePath() + "Microsoft.WindowsAzure.StorageClient.dll");
                    }

                case Path.StorageClient_dll_Target: {
                        return Application.StartupPath + "\\Microsoft.WindowsAzure.StorageClient.dll";
                    }

                case Path.AdminData: {
                        // Unlike the other entries this one is per user: it sits under the roaming
                        // application data folder and the product name.
                        return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\\Dalrorio\\" + ProductName + "\\DalrorioAdminData";
                    }

                default: {
                        return "";
                    }
            }
        }

        /// <summary>
        /// Taken from the assembly's application info. It names the HKLM and HKCU registry keys and
        /// the AdminData folder, so changing it moves all three.
        /// </summary>
        private static string ProductName {
            get {
                return JalteLio.My.MyProject.Application.Info.ProductName;
            }
        }

        /// <summary>
        /// In test mode it returns the chosen package folder with a trailing separator. Otherwise
        /// it returns the HKLM Source value as stored, or an empty string when the key or value is
        /// missing; an empty string turns every source path into a bare file name resolved against
        /// the current directory.
        /// </summary>
        private static object GetSourcePath() {
            if (TestMode) {
                return TestSource + "\\";
            } else {
                // レジストリからソースのパスを取得
                return Module1.レジストリ読み込み("SOFTWARE\\Dalrorio\\" + ProductName, "Source", "", レジストリ種別.LocalMachine);
            }
        }

        public enum レジストリ種別 : int {
            LocalMachine    // HKLM
            ,
            CurrentUser    // HKCU
        }

        /// <summary>
        /// Opens the key read-only in the chosen hive and returns the named value. A missing key
        /// makes OpenSubKey return null; the exception that follows is caught and the default is
        /// returned, as it is for a missing value. Without a default argument the caller gets the
        /// string "Not Found".
        /// </summary>
        public static object レジストリ読み込み(string フォルダのパス, string レジストリ名, [Optional, DefaultParameterValue("Not Found")] object 既定値, レジストリ種別 レジストリ種別 = レジストリ種別.LocalMachine) {
            try {
                Microsoft.Win32.RegistryKey RkobjTemp;
                switch (レジストリ種別) {
                    case レジストリ種別.LocalMachine: {
                            RkobjTemp = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス);
                            break;
                        }

                    case レジストリ種別.CurrentUser: {
                            RkobjTemp = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(フォルダのパス);
                            break;
                        }

                    default: {
                            RkobjTemp = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス);
                            break;
                        }
                }

                return RkobjTemp.GetValue(レジストリ名, 既定値);
            } catch (Exception) {
                // キーが見つからないときは既定値
                return 既定値;
            }
        }

        /// <summary>
        /// Creates the key if needed and sets the value. Unlike the reader, it does not catch
        /// failures such as missing rights on HKLM; they reach the caller.
        /// </summary>
        public static void レジストリ書き込み(string フォルダのパス, string レジストリ名, object 値, レジストリ種別 レジストリ種別 = レジストリ種別.LocalMachine) {
            Microsoft.Win32.RegistryKey RkobjTemp;
            switch (レジストリ種別) {
                case レジストリ種別.LocalMachine: {
                        RkobjTemp = Microsoft.Win32.Registry.LocalMachine;
                        break;
                    }

                case レジストリ種別.CurrentUser: {
                        RkobjTemp = Microsoft.Win32.Registry.CurrentUser;
                        break;
                    }

                default: {
                        RkobjTemp = Microsoft.Win32.Registry.LocalMachine;
                        break;
                    }
            }

            RkobjTemp.CreateSubKey(フォルダのパス).SetValue(レジストリ名, 値);
        }

        /// <summary>
        /// Opens the parent key for writing and removes the named child with all its subkeys. A
        /// missing parent or child, or denied access, is ignored.
        /// </summary>
        private static void レジストリキー削除(string フォルダのパス, string キー, レジストリ種別 レジストリ種別 = レジストリ種別.LocalMachine) {
            try {
                switch (レジストリ種別) {
                    case レジストリ種別.LocalMachine: {
                            // 書き込み権限に指定した値が必要らしい
                            Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス, true).DeleteSubKeyTree(キー);
                            break;
                        }

                    case レジストリ種別.CurrentUser: {
                            Microsoft.Win32.Registry.CurrentUser.OpenSubKey(フォルダのパス, true).DeleteSubKeyTree(キー);
                            break;
                        }

                    default: {
                            Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス, true).DeleteSubKeyTree(キー);
                            break;
                        }
                }
            } catch (Exception) {
                // キーが見つからないときはpass
            }
        }

        /// <summary>
        /// Starts the program and blocks until it exits, so callers run their steps strictly one
        /// after another. An empty argument string leaves Arguments unset, and any start failure,
        /// such as a missing file, is swallowed without notice.
        /// </summary>
        public static void プログラムを実行(string Path, string CmdArgs = "") {
            try {
                // インストール用のプログラムを実行する
                var p = new System.Diagnostics.Process();
                p.StartInfo.FileName = Path;
                if (Operators.CompareString(CmdArgs, "", false) != 0) {
                    // 引数をスペース区切りで指定
                    p.StartInfo.Arguments = CmdArgs;
                }

                // 起動
                p.Start();
                // 終了まで待つ
                p.WaitForExit();
            } catch (Exception) {
            }
        }

        /// <summary>
        /// Overwrites the target and clears its read-only flag so a later copy can overwrite it
        /// again. A missing source is not an error, but any I/O failure is rethrown as
        /// ArgumentException carrying the source path and the original message.
        /// </summary>
        public static void 存在すればコピー(string source, string target) {
            try {
                if (System.IO.File.Exists(source)) {
                    System.IO.File.Copy(source, target, true);
                    ファイルの属性をリセット(target);
                }
            } catch (Exception ex) {
                throw new ArgumentException("コピーできませんでした：" + "\r\n" + source + "\r\n" + ex.Message);
            }
        }

        /// <summary>
        /// Deletes the file only when it exists; errors from Delete are not caught.
        /// </summary>
        public static void 存在すれば削除(string file) {
            if (System.IO.File.Exists(file))
                System.IO.File.Delete(file);
        }

        private static void ファイルの属性をリセット(string ファイルパス) {
            // ReadOnly属性のみ解除する場合
            var ファイル情報 = new System.IO.FileInfo(ファイルパス);
            // When the read-only bit is set, the whole attribute set is replaced by Normal, so
            // flags such as Hidden are cleared as well; files without that bit keep their
            // attributes.
            if (((int)ファイル情報.Attributes & (int)System.IO.FileAttributes.ReadOnly) > 0)
                ファイル情報.Attributes = System.IO.FileAttributes.Normal;
        }

        /// <summary>
        /// DataContractシリアライズで保存した値を非シリアライズをします。
        /// publicなどのアクセス修飾子が無い場合は別の処理が必要
        /// </summary>
        public static T DataContract非シリアル化<T>(string パス) {
            // Opening the file throws when it is missing, and the root object is cast to T. The
            // stored root must match T's data contract, for example a nullable DateTime for the
            // SyncTime files.
            var DataContractSer = new System.Runtime.Serialization.DataContractSerializer(typeof(T));
            var sr = new System.IO.FileStream(パス, System.IO.FileMode.Open, System.IO.FileAccess.Read);
            T メモ;
            メモ = (T)DataContractSer.ReadObject(sr);
            sr.Close();
            return メモ;
        }

        public static void フォルダを根こそぎ削除(string folder) {
            var dirInfo = new System.IO.DirectoryInfo(folder);
            フォルダを根こそぎ削除(dirInfo);
        }

        public static void フォルダを根こそぎ削除(System.IO.DirectoryInfo dirInfo) {
            // A folder that does not exist is skipped. Read-only flags are cleared first because a
            // recursive delete fails on read-only entries.
            if (dirInfo.Exists) {
                RemoveReadonlyAttribute(dirInfo);
                dirInfo.Delete(true);
            }
        }

        /// <summary>
        /// フォルダー以下のすべてのファイル、フォルダーの属性を削除
        /// </summary>
        /// <param name="dirInfo">フォルダーを表すDirectoryInfoオブジェクト</param>
        public static void RemoveReadonlyAttribute(System.IO.DirectoryInfo dirInfo) {
            // フォルダーの属性をクリア
            if (((int)dirInfo.Attributes & (int)System.IO.FileAttributes.ReadOnly) > 0)
                dirInfo.Attributes = System.IO.FileAttributes.Normal;
            // ファイルの属性をクリア
            foreach (var fileInfo in dirInfo.GetFiles()) {
                // The same whole-attribute reset as ファイルの属性をリセット, applied to every file at this
                // level.
                if (((int)fileInfo.Attributes & (int)System.IO.FileAttributes.ReadOnly) > 0)
                    fileInfo.Attributes = System.IO.FileAttributes.Normal;
            }
            // 下位のフォルダーに対して再帰
            foreach (var subDirInfo in dirInfo.GetDirectories()) {
                // Recursion goes depth-first through every subfolder, so the entire tree is
                // cleared before フォルダを根こそぎ削除 deletes it.
                RemoveReadonlyAttribute(subDirInfo);
            }
        }
    }
}
