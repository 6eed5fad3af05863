using Chilkat;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.IO;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Threading;

namespace ConsoleApplication1 {
    internal sealed class Module1 {
        private static Chilkat.Ftp2 _ftp2;
        
        public static string myDocumentsPath;

        [DllImport("Shell32.dll", CharSet = CharSet.Ansi, SetLastError = true, ExactSpelling = true)]
        private static extern int SHChangeNotify(int wEventID, int uFlags, int dwItem1, int dwItem2);
        static Module1()
        {
            ftp2 = new Chilkat.Ftp2();
            sw = File.AppendText(Environment.CurrentDirectory +"\\TestFile.txt");   
            sw.AutoFlush = true;
        }
        public static Chilkat.Ftp2 ftp2
        {
            get
            {
                return _ftp2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ftp2 = value;
            }
        }
        private static StreamWriter sw;

        [STAThread]
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        public static void Main()
        {
            string LANDAREXHome;
            string SASIdir = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles);
            LANDAREXHome = Path.Combine(SASIdir, "MyApplication");
            Console.WriteLine("Please wait....It is installing new updates.......");
            Console.SetOut(sw);
            Console.SetError(sw);
            Console.WriteLine();
            Console.Write(DateAndTime.Now + ":");
            Thread a = new Thread(ThreadTask);
            a.IsBackground = true;
            a.Start();
            cleanup();
            if (get_grabupdate())
            {
                Console.Write("got update: ");
            }
            else
            {
                Console.Write("could not retrieve update: ");
                ProjectData.EndApp();
            }
            if (updater())
            {
                Console.Write("installed update: ");
            }
            else
            {
                Console.Write("update Failed: ");
                ProjectData.EndApp();
            }
            Process[] processesByName = Process.GetProcessesByName("updateR");
            int num = processesByName.Length - 1;
            for (int i = 0; i <= num; i++)
            {
                Process process = processesByName[i];
                process.CloseMainWindow();
                process.WaitForExit(0x3e8);
                if (!process.HasExited)
                {
                    process.Kill();
                }
                process.Close();
            }

            Console.Write(DateAndTime.Now);
            sw.Close();
        }

        public static bool get_grabupdate()
        {
            string str = Environment.CurrentDirectory; ;
            long num;
            bool flag = false;
            cleanup();
            Crypt2 crypt = new Crypt2();
            bool flag2 = crypt.UnlockComponent("CRYPT_UNLOCK_CODE");
            if (flag2 == false)
            {
                return false;
            }
            flag2 = ftp2.UnlockComponent("FTP_UNLOCK_CODE");
            if (flag2 == false)
            {
                return false;
            }
            if (My.MyProject.Computer.Network.IsAvailable)
            {
                cleanup();
                String HOST = My.MySettingsProperty.Settings.FTPHOST;
                String USER;
                String PASS;
                USER = My.MySettingsProperty.Settings.FTPUSERNAME;
                PASS = My.MySettingsProperty.Settings.FTPPASSWORD;
                ftp2.EnableEvents = true;
                ftp2.Hostname = HOST;
                ftp2.Username = USER;
                ftp2.Password = PASS;
                ftp2.ConnectTimeout = 5;
                ftp2.HeartbeatMs = 100;
                ftp2.Passive = true;

                flag2 = ftp2.Connect();                
                if (flag2 == false)
                {
                    return false;
                }
                flag2 = ftp2.ChangeRemoteDir("\\");
                if (flag2 == false)
                {
                    ftp2.Disconnect();
                    return false;
                }
                num = ftp2.GetSizeByName("landarex_pkg.dat");
                if (num < 0L)
                {
                    ftp2.Disconnect();
                    return false;
                }
                flag2 = ftp2.GetFile("landarex_pkg.dat", str + "\\landarex_pkg.dat");
                if (flag2 == false)
                {
                    ftp2.Disconnect();
                    return false;
                }
                ftp2.Disconnect();
                crypt.CryptAlgorithm = "aes";
                crypt.KeyLength = 128;
                crypt.SecretKey = crypt.GenerateSecretKey("AES_PASSPHRASE");
                flag2 = crypt.CkDecryptFile("landarex_pkg.dat", "landarex_pkg.zip");
                if (flag2 == false)
                {
                    return false;
                }
                return true;
            }
            else
            {
                Console.Write(" No connection available: ");
                return false;
            }
        }

        public static bool updater()
        {
            string str;
            string currentDirectory;

            Process[] processesByName;

            bool flag2;
            bool flag = false;
            currentDirectory = Environment.CurrentDirectory;
            Zip zip = new Zip();

            flag2 = zip.UnlockComponent("ZIP_UNLOCK_CODE");
            if (flag2 == false)
            {
                return false;
            }

            string str2 = Process.GetCurrentProcess().MainModule.ModuleName;
            processesByName = Process.GetProcessesByName("Fenvovo");
            foreach (Process process in processesByName)
            {
                process.CloseMainWindow();
                process.WaitForExit(0x3e8);
                if (!process.HasExited)
                {
                    process.Kill();
                }
                process.Close();
            }

            str2 = Process.GetCurrentProcess().MainModule.ModuleName;
            processesByName = Process.GetProcessesByName("Landarex-Calc");
            foreach (Process process2 in processesByName)
            {
                process2.CloseMainWindow();
                process2.WaitForExit(0x3e8);
                if (!process2.HasExited)
                {
                    process2.Kill();
                }
                process2.Close();
            }

            if (File.Exists(currentDirectory + "\\landarex_pkg.zip"))
            {

                flag2 = zip.OpenZip(currentDirectory + "\\landarex_pkg.zip");
                if (flag2 == false)
                {
                    return false;
                }
                str = "C:\\\\Program Files (x86)\\\\LANDAREX\\\\LANDAREX-CALC_PE\\\\";
                flag2 = zip.ExtractInto(currentDirectory);
                if (flag2 == false)
                {
                    return false;
                }
                cleanup();
                return true;
            }
            return false;
        }
        private static void cleanup()
        {
            string a = Environment.CurrentDirectory;
            if (File.Exists(a + "\\temp\\landarex_version.dat"))
            {
                File.Delete(a + "\\temp\\landarex_version.dat");
            }
            if (File.Exists(a + "\\temp\\landarex_pkg.dat"))
            {
                File.Delete(a + "\\temp\\landarex_pkg.dat");
            }
            if (File.Exists(a + "\\temp\\landarex_version.xml"))
            {
                File.Delete(a + "\\temp\\landarex_version.xml");
            }
            if (File.Exists(a + "\\temp\\landarex_pkg.zip"))
            {
                File.Delete(a + "\\temp\\landarex_pkg.zip");
            }
            if (File.Exists(a + "\\landarex_pkg.zip"))
            {
                File.Delete(a + "\\landarex_pkg.zip");
            }
            if (File.Exists(a + "\\landarex_pkg.dat"))
            {
                File.Delete(a + "\\landarex_pkg.dat");
            }
        }



        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private static void ThreadTask()
        {
            Thread.Sleep(400000);
            ftp2.Disconnect();
            Console.Write("timeout: ");
            Console.Write(DateAndTime.Now);
            sw.Close();
            ProjectData.EndApp();
        }

        public static bool CreateShortCutOnDesktop()
        {
            bool result = false;
            string Path = Environment.CurrentDirectory;
            IWshRuntimeLibrary.WshShell shell = new IWshRuntimeLibrary.WshShell();
            try
            {
                Object shDesktop = (Object)"Desktop";
                string Desktop = Conversions.ToString(((IWshRuntimeLibrary.IWshShell3)shell).SpecialFolders.Item(ref shDesktop));
                Desktop = Strings.Mid(Desktop, 1, Desktop.IndexOf("\\", 3));
                string[] directories = Directory.GetDirectories(Desktop);
                foreach (string directory in directories)
                {
                    var desktopFolder = directory + "\\Desktop";


                    if (Directory.Exists(desktopFolder))
                    {
                        if (File.Exists(desktopFolder+"\\Landarex-Calc PE Version.lnk"))
                        {
                            result = true;
                            return result;
                        }
                        else if (File.Exists(desktopFolder+"\\Landarex 6.0.lnk"))
                        {
                            try
                            {
                                File.Delete(desktopFolder+"\\Landarex 6.0.lnk");
                            }
                            catch (Exception ex5)
                            {
                                ProjectData.SetProjectError(ex5);
                                Exception ex = ex5;
                                My.MyProject.Computer.FileSystem.WriteAllText(Path+"\\TestFile.txt", "Could not gain access to folder\r\n", true);
                                ProjectData.ClearProjectError();
                            }
                        }
                    }
                }
            }
            catch (Exception ex7)
            {
                ProjectData.SetProjectError(ex7);
                My.MyProject.Computer.FileSystem.WriteAllText(Path+"\\TestFile.txt", "failed to delete icons\r\n", true);
                ProjectData.ClearProjectError();
            }

            try
            {
                Object shDesktop2 = (Object)"Desktop";

                String shortcutAddress = Conversions.ToString(((IWshRuntimeLibrary.IWshShell3)shell).SpecialFolders.Item(ref shDesktop2));
                IWshRuntimeLibrary.IWshShortcut shortcut = (IWshRuntimeLibrary.IWshShortcut)shell.CreateShortcut(shortcutAddress + "\\Landarex-Calc PE Version.lnk");
                shortcut.TargetPath = Path + "\\Landarex-Calc.exe";
                shortcut.WindowStyle = 1;
                shortcut.WorkingDirectory = Path;
                shortcut.IconLocation = Path + "\\landarex01.ico";
                shortcut.Save();
                shortcut = null;
                result = true;
            }
            catch (Exception ex6)
            {
                Exception ex4 = ex6;
                ProjectData.SetProjectError(ex4);
                Exception ex3 = ex4;
                My.MyProject.Computer.FileSystem.WriteAllText(Path+"\\logfile.txt", "Systemexception: {0}" + ex3.ToString() + "\r\n", true);
                result = false;
                ProjectData.ClearProjectError();
                return result;
            }

            try
            {
                SHChangeNotify(0x8000000, 0, 0, 0);
                Console.WriteLine("called SHChangeNotify by now");
            }
            catch (Exception pr)
            {
                ProjectData.SetProjectError(pr);
                Console.WriteLine("had a problem");
                ProjectData.ClearProjectError();
            }
            return result;
        }
    }
}
