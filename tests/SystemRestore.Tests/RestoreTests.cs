/*
 * Integration tests that start SystemRestore.exe under mono in a fresh temporary root, with HOME
 * pointing to a folder inside it and the working directory set to the root, then check the exit
 * code and the resulting files. Each test builds its backup and install-data folders before
 * calling Run, and Dispose deletes the whole root. xUnit makes a new instance for each Fact, so
 * every test gets its own root.
 */
using System;
using System.Diagnostics;
using System.IO;
using Xunit;

namespace SystemRestore.Tests
{
    // Runs SystemRestore.exe as its users run it, under Mono, with HOME (Documents) and the
    // working directory (where "C:\MelneZo2021" is a folder so named) in a temporary place.
    public class RestoreTests : IDisposable
    {
        private readonly string root = Path.Combine(Path.GetTempPath(), "sr-" + Guid.NewGuid().ToString("N"));
        private string Home => Path.Combine(root, "home");
        private string Backup => Path.Combine(Home, "MelneZo", "dataSP2015");
        private string InstData => Path.Combine(root, @"C:\MelneZo2021", "dataSP2015");

        public RestoreTests() { Directory.CreateDirectory(Home); }
        public void Dispose() { Directory.Delete(root, true); }

        private int Run()
        {
            var exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SystemRestore.exe");
            var psi = new ProcessStartInfo("mono", "\"" + exe + "\"") { WorkingDirectory = root, UseShellExecute = false, RedirectStandardOutput = true };
            psi.EnvironmentVariables["HOME"] = Home;
            // Without MONO_IOMAP, mono does no Windows-style path mapping, so the backslash folder
            // name stays literal.
            psi.EnvironmentVariables.Remove("MONO_IOMAP");
            using (var p = Process.Start(psi))
            {
                // Reading stdout to the end before waiting keeps a full pipe buffer from blocking
                // the child and hanging the test.
                p.StandardOutput.ReadToEnd();
                p.WaitForExit();
                return p.ExitCode;
            }
        }

        [Fact]
        public void CopiesEveryBackupFileOverTheInstalledData()
        {
            Directory.CreateDirectory(Backup);
            Directory.CreateDirectory(InstData);
            File.WriteAllText(Path.Combine(Backup, "Kaikei.mdb"), "new");
            File.WriteAllText(Path.Combine(Backup, "acc.txt"), "second");
            File.WriteAllText(Path.Combine(InstData, "Kaikei.mdb"), "old");

            // Kaikei.mdb must be overwritten, and acc.txt, which the install folder lacked, must
            // be created.
            Assert.Equal(0, Run());
            Assert.Equal("new", File.ReadAllText(Path.Combine(InstData, "Kaikei.mdb")));
            Assert.Equal("second", File.ReadAllText(Path.Combine(InstData, "acc.txt")));
        }

        [Fact]
        public void EmptyBackupFolderAndFailedCopyEndWith99()
        {
            Directory.CreateDirectory(Backup);
            Directory.CreateDirectory(InstData);
            // A backup folder with no files counts as a failure.
            Assert.Equal(99, Run());

            // The data folder is a link to /proc, where no file can be written: the copy fails.
            File.WriteAllText(Path.Combine(Backup, "Kaikei.mdb"), "new");
            // The real folder is removed first; otherwise ln would put the link inside it rather
            // than at that path.
            Directory.Delete(InstData);
            using (var ln = Process.Start("ln", "-s /proc \"" + InstData + "\"")) ln.WaitForExit();
            Assert.Equal(99, Run());
        }

        [Fact]
        public void MissingInstallDataOrBackupEndsAtOnceWith0()
        {
            Assert.Equal(0, Run());
            Directory.CreateDirectory(InstData);
            Assert.Equal(0, Run());
            // Documents\MelneZo without its dataSP2015 folder is a missing backup too.
            Directory.CreateDirectory(Path.GetDirectoryName(Backup));
            Assert.Equal(0, Run());
            // No file reached the install folder, so no copy was attempted in any of the three
            // runs.
            Assert.Empty(Directory.GetFiles(InstData));
        }
    }
}
