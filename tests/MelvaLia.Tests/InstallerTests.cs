/*
 * Checks that installing under a throwaway windir writes a marker file the first time and leaves
 * an existing marker untouched the next time.
 */
using System;
using System.Collections;
using System.IO;
using Xunit;

namespace MelvaLia.Tests
{
    public class InstallerTests
    {
        // Runs the installer as installutil does: Install, then Commit with the same saved state.
        static void RunInstaller(string windir)
        {
            // Sets windir for the whole process, so the marker path below depends on it.
            Environment.SetEnvironmentVariable("windir", windir);
            var state = new Hashtable();
            using (var installer = new Installer1())
            {
                installer.Install(state);
                installer.Commit(state);
            }
        }

        [Fact]
        public void CommitWritesTheMarkerOnceAndKeepsAnExistingOne()
        {
            // A fresh GUID-named folder keeps each run apart from earlier runs.
            string windir = Path.Combine(Path.GetTempPath(), "melvalia-" + Guid.NewGuid().ToString("N"));
            string marker = Path.Combine(windir, "system32", "mo_kintai_ins.dat");
            Directory.CreateDirectory(Path.GetDirectoryName(marker));

            RunInstaller(windir);
            byte[] written = File.ReadAllBytes(marker);
            // Today's date as UTF-16 text, TripleDES-encrypted: whole 8-byte blocks.
            Assert.True(written.Length >= 16 && written.Length % 8 == 0);

            // Three known bytes let the second run show the marker was kept, not rewritten.
            File.WriteAllBytes(marker, new byte[] { 1, 2, 3 });
            RunInstaller(windir);
            Assert.Equal(new byte[] { 1, 2, 3 }, File.ReadAllBytes(marker));
        }
    }
}
