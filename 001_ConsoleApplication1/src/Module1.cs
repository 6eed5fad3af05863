/*
 * Runs an unattended update with console output redirected to an append-only log. It downloads an
 * encrypted package over FTP, decrypts it to a zip, closes named running programs, extracts the
 * zip over the current directory, and then closes one more named process. Package paths all
 * resolve against Environment.CurrentDirectory, so download, decryption, extraction and cleanup
 * act on the same folder. The Ftp2 client and log writer are static so a background watchdog
 * thread can disconnect and close them if the run takes too long.
 */
using Chilkat;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.IO;
using System.Runtime.InteropServices;
using System.Threading;

namespace ConsoleApplication1 {
    internal sealed class Module1 {
        /// <summary>
        /// Shared by the download step and the watchdog thread, which disconnects it when the time
        /// limit expires.
        /// </summary>
        public static Ftp2 ftp2;

        /// <summary>
        /// Raw shell notification call, used after a shortcut is written so the shell refreshes its
        /// icons.
        /// </summary>
        [DllImport("Shell32.dll", CharSet = CharSet.Ansi, SetLastError = true, ExactSpelling = true)]
        private static extern int SHChangeNotify(int wEventID, int uFlags, int dwItem1, int dwItem2);
        /// <summary>
        /// Runs before Main, so the log writer exists before any redirection. AutoFlush pushes each
        /// Write to disk at once, so log text survives when the process is ended abruptly by
        /// ProjectData.EndApp.
        /// </summary>
        static Module1()
        {
            ftp2 = new Ftp2();
            sw = File.AppendText(Environment.CurrentDirectory +"\\TestFile.txt");   
            sw.AutoFlush = true;
        }
        /// <summary>
        /// Append-mode writer on TestFile.txt that receives both standard output and standard error
        /// once Main redirects them.
        /// </summary>
        private static StreamWriter sw;

        [STAThread]
        public static void Main()
        {
            // Written before the redirect below, so this is the only line the user sees in the
            // console window.
            Console.WriteLine("Please wait....It is installing new updates.......");
            Console.SetOut(sw);
            Console.SetError(sw);
            Console.WriteLine();
            // Starts a log entry with a timestamp; each later step appends a status word to the
            // same line.
            Console.Write(DateAndTime.Now + ":");
            // Watchdog thread. IsBackground lets the process exit normally when Main finishes
            // first, without waiting out the sleep.
            Thread timeoutThread = new Thread(ThreadTask);
            timeoutThread.IsBackground = true;
            timeoutThread.Start();
            cleanup();
            if (get_grabupdate())
            {
                Console.Write("got update: ");
            }
            else
            {
                Console.Write("could not retrieve update: ");
                // EndApp terminates the process here, so a failed download never reaches the
                // install step.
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
            // Each match is asked to close its window and given one second. Only if it is still
            // running is it killed. Close then releases the Process handle.
            Process[] processesByName = Process.GetProcessesByName("updateR");
            foreach (Process process in processesByName)
            {
                process.CloseMainWindow();
                process.WaitForExit(1000);
                if (!process.HasExited)
                {
                    process.Kill();
                }
                process.Close();
            }

            Console.Write(DateAndTime.Now);
            sw.Close();
        }

        /// <summary>
        /// Unlocks the Chilkat crypt and FTP components, then connects with the configured host and
        /// credentials. It downloads the package only if the server reports a size for it, then
        /// decrypts the package into the zip that updater expects. Any failed step returns false,
        /// disconnecting first once a connection exists.
        /// </summary>
        public static bool get_grabupdate()
        {
            string currentDirectory = Environment.CurrentDirectory;
            long size;
            cleanup();
            Crypt2 crypt = new Crypt2();
            bool success = crypt.UnlockComponent("CRYPT_UNLOCK_CODE");
            if (success == false)
            {
                return false;
            }
            success = ftp2.UnlockComponent("FTP_UNLOCK_CODE");
            if (success == false)
            {
                return false;
            }
            // With no network, nothing is contacted and the reason is appended to the log line.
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
                // Chilkat takes ConnectTimeout in seconds and HeartbeatMs in milliseconds; the
                // heartbeat is what lets event callbacks fire during transfers.
                ftp2.ConnectTimeout = 5;
                ftp2.HeartbeatMs = 100;
                ftp2.Passive = true;

                success = ftp2.Connect();                
                if (success == false)
                {
                    return false;
                }
                success = ftp2.ChangeRemoteDir("\\");
                if (success == false)
                {
                    ftp2.Disconnect();
                    return false;
                }
                // GetSizeByName returns a negative value when the file is absent or the size
                // cannot be read, so this doubles as an existence check.
                size = ftp2.GetSizeByName("landarex_pkg.dat");
                if (size < 0L)
                {
                    ftp2.Disconnect();
                    return false;
                }
                success = ftp2.GetFile("landarex_pkg.dat", currentDirectory + "\\landarex_pkg.dat");
                if (success == false)
                {
                    ftp2.Disconnect();
                    return false;
                }
                // The connection is released before decryption, which works purely on the local
                // file.
                ftp2.Disconnect();
                crypt.CryptAlgorithm = "aes";
                crypt.KeyLength = 128;
                // The 128-bit AES key is derived from a passphrase, so decryption succeeds only if
                // the passphrase matches the one used to encrypt the package.
                crypt.SecretKey = crypt.GenerateSecretKey("AES_PASSPHRASE");
                // Relative names resolve against the working directory, the same folder GetFile
                // wrote into.
                success = crypt.CkDecryptFile("landarex_pkg.dat", "landarex_pkg.zip");
                if (success == false)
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

        /// <summary>
        /// Unlocks the zip component and closes two named programs before extracting into the
        /// current directory, since extraction overwrites files there. It returns false if the zip
        /// is missing or cannot be opened or extracted.
        /// </summary>
        public static bool updater()
        {
            string currentDirectory;

            Process[] processesByName;

            bool success;
            currentDirectory = Environment.CurrentDirectory;
            Zip zip = new Zip();

            success = zip.UnlockComponent("ZIP_UNLOCK_CODE");
            if (success == false)
            {
                return false;
            }

            processesByName = Process.GetProcessesByName("Fenvovo");
            foreach (Process process in processesByName)
            {
                process.CloseMainWindow();
                process.WaitForExit(1000);
                if (!process.HasExited)
                {
                    process.Kill();
                }
                process.Close();
            }

            processesByName = Process.GetProcessesByName("Landarex-Calc");
            foreach (Process process2 in processesByName)
            {
                process2.CloseMainWindow();
                process2.WaitForExit(1000);
                if (!process2.HasExited)
                {
                    process2.Kill();
                }
                process2.Close();
            }

            // The zip exists here only if get_grabupdate succeeded, since cleanup deletes any
            // earlier copy before the download.
            if (File.Exists(currentDirectory + "\\landarex_pkg.zip"))
            {

                success = zip.OpenZip(currentDirectory + "\\landarex_pkg.zip");
                if (success == false)
                {
                    return false;
                }
                success = zip.ExtractInto(currentDirectory);
                if (success == false)
                {
                    return false;
                }
                // Removes the downloaded .dat and extracted .zip now that their contents are
                // installed.
                cleanup();
                return true;
            }
            return false;
        }
        /// <summary>
        /// Deletes the package, version and zip files under the temp subfolder and the current
        /// directory. Files that are absent are simply skipped.
        /// </summary>
        private static void cleanup()
        {
            string currentDirectory = Environment.CurrentDirectory;
            if (File.Exists(currentDirectory + "\\temp\\landarex_version.dat"))
            {
                File.Delete(currentDirectory + "\\temp\\landarex_version.dat");
            }
            if (File.Exists(currentDirectory + "\\temp\\landarex_pkg.dat"))
            {
                File.Delete(currentDirectory + "\\temp\\landarex_pkg.dat");
            }
            if (File.Exists(currentDirectory + "\\temp\\landarex_version.xml"))
            {
                File.Delete(currentDirectory + "\\temp\\landarex_version.xml");
            }
            if (File.Exists(currentDirectory + "\\temp\\landarex_pkg.zip"))
            {
                File.Delete(currentDirectory + "\\temp\\landarex_pkg.zip");
            }
            if (File.Exists(currentDirectory + "\\landarex_pkg.zip"))
            {
                File.Delete(currentDirectory + "\\landarex_pkg.zip");
            }
            if (File.Exists(currentDirectory + "\\landarex_pkg.dat"))
            {
                File.Delete(currentDirectory + "\\landarex_pkg.dat");
            }
        }



        private static void ThreadTask()
        {
            // 400000 ms is 400 seconds, about 6.7 minutes. After that the app logs a timeout and
            // ends, whatever step Main is in.
            Thread.Sleep(400000);
            ftp2.Disconnect();
            Console.Write("timeout: ");
            Console.Write(DateAndTime.Now);
            sw.Close();
            ProjectData.EndApp();
        }

        /// <summary>
        /// Scans every user profile's Desktop folder. If any already has the new shortcut, it
        /// returns true at once; otherwise it deletes the old shortcut wherever found. It then
        /// creates the new shortcut on the current user's desktop, returning false only if that
        /// creation fails.
        /// </summary>
        public static bool CreateShortCutOnDesktop()
        {
            bool result = false;
            string currentDirectory = Environment.CurrentDirectory;
            IWshRuntimeLibrary.WshShell shell = new IWshRuntimeLibrary.WshShell();
            try
            {
                Object shDesktop = "Desktop";
                string Desktop = Conversions.ToString(shell.SpecialFolders.Item(ref shDesktop));
                // Cuts the desktop path at the first backslash from index 3 onward to get the
                // profiles root. For example, "C:\Users\Name\Desktop" has its next backslash at
                // index 8, and Mid(…, 1, 8) yields "C:\Users".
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
                            catch (Exception)
                            {
                                My.MyProject.Computer.FileSystem.WriteAllText(currentDirectory+"\\TestFile.txt", "Could not gain access to folder\r\n", true);
                            }
                        }
                    }
                }
            }
            catch (Exception)
            {
                My.MyProject.Computer.FileSystem.WriteAllText(currentDirectory+"\\TestFile.txt", "failed to delete icons\r\n", true);
            }

            try
            {
                Object shDesktop2 = "Desktop";

                String shortcutAddress = Conversions.ToString(shell.SpecialFolders.Item(ref shDesktop2));
                // CreateShortcut only builds the object in memory; the .lnk file is written when
                // Save runs. WindowStyle 1 opens the target in a normal window.
                IWshRuntimeLibrary.IWshShortcut shortcut = (IWshRuntimeLibrary.IWshShortcut)shell.CreateShortcut(shortcutAddress + "\\Landarex-Calc PE Version.lnk");
                shortcut.TargetPath = currentDirectory + "\\Landarex-Calc.exe";
                shortcut.WindowStyle = 1;
                shortcut.WorkingDirectory = currentDirectory;
                shortcut.IconLocation = currentDirectory + "\\landarex01.ico";
                shortcut.Save();
                result = true;
            }
            catch (Exception ex)
            {
                My.MyProject.Computer.FileSystem.WriteAllText(currentDirectory+"\\logfile.txt", "Systemexception: {0}" + ex.ToString() + "\r\n", true);
                result = false;
                return result;
            }

            try
            {
                // 0x8000000 is SHCNE_ASSOCCHANGED, which asks the shell to rebuild cached
                // associations and icons so the new shortcut shows its icon.
                SHChangeNotify(0x8000000, 0, 0, 0);
                Console.WriteLine("called SHChangeNotify by now");
            }
            catch (Exception)
            {
                Console.WriteLine("had a problem");
            }
            return result;
        }
    }
}
