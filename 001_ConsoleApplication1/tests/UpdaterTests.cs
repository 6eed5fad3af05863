/*
 * Sets up a fresh sandbox per test: a server folder shared over FTP and a work folder holding the
 * test binaries and a config. The constructor builds the sandbox and starts the server; Dispose
 * stops the server and deletes everything, and xUnit constructs and disposes once per test.
 * RunUpdater launches the program under Mono in the work folder and returns TestFile.txt, which
 * the tests read as the updater's log.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.IO.Compression;
using System.Security.Cryptography;
using System.Text;
using System.Threading;
using Xunit;

namespace ConsoleApplication1.Tests {
    // Runs the built console updater as a user does: in its own folder, against pyftpdlib on 127.0.0.1:21.
    public class UpdaterTests : IDisposable {
        /// <summary>
        /// The Guid in "N" form (32 hex digits, no hyphens) keeps separate runs from sharing a
        /// root, and both folders sit under it so one recursive delete removes all of them.
        /// </summary>
        private readonly string root = Path.Combine(Path.GetTempPath(), "cau-" + Guid.NewGuid().ToString("N"));
        private readonly string server, work;
        private Process ftp;

        public UpdaterTests() {
            server = Directory.CreateDirectory(Path.Combine(root, "server")).FullName;
            work = Directory.CreateDirectory(Path.Combine(root, "work")).FullName;
            string bin = AppDomain.CurrentDomain.BaseDirectory;
            // Only .dll and .exe files are copied, so the work folder starts with no .txt files
            // besides what the tests create.
            foreach (string f in Directory.GetFiles(bin))
                if (f.EndsWith(".dll") || f.EndsWith(".exe")) File.Copy(f, Path.Combine(work, Path.GetFileName(f)));
            // The hand-written config declares the settings section so the updater reads FTPHOST
            // as the loopback address of the local server.
            File.WriteAllText(Path.Combine(work, "ConsoleApplication1.exe.config"),
                "<?xml version=\"1.0\"?><configuration><configSections><sectionGroup name=\"applicationSettings\" type=\"System.Configuration.ApplicationSettingsGroup, System\">" +
                "<section name=\"ConsoleApplication1.My.MySettings\" type=\"System.Configuration.ClientSettingsSection, System\" /></sectionGroup></configSections>" +
                "<applicationSettings><ConsoleApplication1.My.MySettings><setting name=\"FTPHOST\" serializeAs=\"String\"><value>127.0.0.1</value></setting>" +
                "</ConsoleApplication1.My.MySettings></applicationSettings></configuration>");
            // pyftpdlib serves the server folder on port 21, a port below 1024, so the test
            // process must be allowed to bind it.
            ftp = Process.Start(new ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 21 -d \"" + server + "\"") { UseShellExecute = false, RedirectStandardError = true });
            ftp.ErrorDataReceived += (s, e) => { };
            // Stderr is drained asynchronously with a no-op handler so server logging cannot fill
            // the pipe and stall the server.
            ftp.BeginErrorReadLine();
            // A fixed 1.5 second pause gives the server time to start listening before any test
            // runs.
            Thread.Sleep(1500);
        }

        public void Dispose() {
            // Kill throws InvalidOperationException when the server has already exited; catching
            // it still lets the folder cleanup run.
            try { ftp.Kill(); ftp.WaitForExit(); } catch (InvalidOperationException) { }
            Directory.Delete(root, true);
        }

        private string RunUpdater() {
            var psi = new ProcessStartInfo("mono", "ConsoleApplication1.exe") { WorkingDirectory = work, UseShellExecute = false, RedirectStandardOutput = true };
            // MONO_IOMAP=all makes Mono ignore case in paths and accept backslashes as separators.
            psi.EnvironmentVariables["MONO_IOMAP"] = "all";
            using (Process p = Process.Start(psi)) {
                // Reading all of stdout before waiting avoids a child blocked on a full output
                // pipe while the test waits for it to exit.
                string output = p.StandardOutput.ReadToEnd();
                // Fails the test if the updater runs past 60 seconds.
                Assert.True(p.WaitForExit(60000));
                Assert.Contains("Please wait....It is installing new updates.......", output);
            }
            return File.ReadAllText(Path.Combine(work, "TestFile.txt"));
        }

        [Fact]
        public void InstallsThePackageFromTheServer() {
            // A pre-existing a.txt shows that installing overwrites files already in the folder.
            File.WriteAllText(Path.Combine(work, "a.txt"), "old copy");
            byte[] zip;
            using (var ms = new MemoryStream()) {
                // leaveOpen true keeps ms usable after the archive is disposed; disposal writes
                // the zip's central directory, so ToArray must come after this block.
                using (var archive = new ZipArchive(ms, ZipArchiveMode.Create, true)) {
                    foreach (string name in new[] { "a.txt", "b.txt" })
                        using (var w = new StreamWriter(archive.CreateEntry(name).Open())) w.Write("new " + name);
                }
                zip = ms.ToArray();
            }
            using (Aes aes = Aes.Create()) {
                // The key is the 16-byte MD5 of the passphrase, which gives AES-128, paired with a
                // fixed 16-byte IV under the default mode and padding.
                aes.Key = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes("AES_PASSPHRASE"));
                aes.IV = new byte[16];
                File.WriteAllBytes(Path.Combine(server, "landarex_pkg.dat"), aes.CreateEncryptor().TransformFinalBlock(zip, 0, zip.Length));
            }

            string log = RunUpdater();

            Assert.Equal("new a.txt", File.ReadAllText(Path.Combine(work, "a.txt")));
            Assert.Equal("new b.txt", File.ReadAllText(Path.Combine(work, "b.txt")));
            // Neither the downloaded package nor the decrypted zip may remain after installing.
            Assert.False(File.Exists(Path.Combine(work, "landarex_pkg.dat")));
            Assert.False(File.Exists(Path.Combine(work, "landarex_pkg.zip")));
            // The log must end with the success text followed by two tokens without spaces.
            Assert.Matches(@":got update: installed update: \S+ \S+$", log.TrimEnd());
        }

        [Fact]
        public void LogsAFailureWhenNoPackageIsPosted() {
            // No package is posted, so the download has nothing to fetch.
            string log = RunUpdater();

            Assert.EndsWith(":could not retrieve update: ", log);
            // Only the log may exist as a .txt file, so nothing was extracted.
            Assert.Equal(new[] { "TestFile.txt" }, Array.ConvertAll(Directory.GetFiles(work, "*.txt"), Path.GetFileName));
        }
    }
}
