/*
 * Runs SafeDelete.exe under mono as a separate process, as the add-ins start it. HOME points at a
 * temp folder of this instance, so the log folder (.config/Antelope) and the queue file land
 * there. Run waits for exit, requires exit code 0 and returns today's log text. One test seeds old
 * logs to check how they are pruned; the other seeds a queue and checks what is refused and that
 * the queue is emptied.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using Xunit;

namespace CsParts.Tests
{
    /// <summary>
    /// SafeDelete as the add-ins use it: started as a program, with its log and queue under a
    /// home folder of the test's own.
    /// </summary>
    public class SafeDeleteTests : IDisposable
    {
        /// <summary>
        /// A new home per instance; Dispose deletes it with everything under it.
        /// </summary>
        readonly string home = Path.Combine(Path.GetTempPath(), "safedelete-" + Guid.NewGuid().ToString("N"));
        string LogDir => Path.Combine(home, ".config", "Antelope");
        string Queue => Path.Combine(home, "eSOLRIFEN Working", "ToBeDelete.txt");

        /// <summary>
        /// Only the log folder is made here; the queue's folder is made by the test that needs it.
        /// </summary>
        public SafeDeleteTests() => Directory.CreateDirectory(LogDir);
        public void Dispose() => Directory.Delete(home, true);

        string Run(params string[] args)
        {
            var exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SafeDelete.exe");
            // The exe path is quoted so a path with spaces stays one argument to mono.
            var psi = new ProcessStartInfo("mono", "\"" + exe + "\" " + string.Join(" ", args)) { UseShellExecute = false, WorkingDirectory = home };
            psi.EnvironmentVariables["HOME"] = home;
            // WithServer sets XDG_CONFIG_HOME in this process, and the child would inherit it;
            // removing it makes the program's config path follow HOME.
            psi.EnvironmentVariables.Remove("XDG_CONFIG_HOME");
            // MONO_IOMAP=all makes Mono ignore differences of case and path separators in file
            // names.
            psi.EnvironmentVariables["MONO_IOMAP"] = "all";
            using (var p = Process.Start(psi))
            {
                // A hanging run fails the test after 60 seconds instead of blocking it.
                Assert.True(p.WaitForExit(60000));
                Assert.Equal(0, p.ExitCode);
            }
            return File.ReadAllText(Path.Combine(LogDir, "delete_log." + DateTime.Now.ToString("yyyyMMdd") + ".txt"));
        }

        [Fact]
        public void KeepsTheSevenNewestLogsAndWritesTodays()
        {
            // Nine older logs for nine days of one month; the run adds today's log.
            for (int day = 1; day <= 9; day++)
                File.WriteAllText(Path.Combine(LogDir, $"delete_log.2026010{day}.txt"), "old");

            var log = Run();

            Assert.Contains("SafeDelete version: ", log);
            var left = Directory.GetFiles(LogDir).Select(Path.GetFileName).OrderBy(n => n).ToList();
            Assert.DoesNotContain("delete_log.20260101.txt", left);
            Assert.DoesNotContain("delete_log.20260102.txt", left);
            Assert.Contains("delete_log.20260103.txt", left);
            // 9 old + 1 new = 10; the two oldest go, leaving the seven newest old logs plus
            // today's, 8 in all.
            Assert.Equal(8, left.Count);
        }

        [Fact]
        public void ReadsTheQueueRefusesWhatFailsItsChecksAndEmptiesIt()
        {
            // This file lies in the home folder, outside the working folder, and the queue lists
            // it together with a file that does not exist.
            var kept = Path.Combine(home, "kept.docx");
            File.WriteAllText(kept, "x");
            Directory.CreateDirectory(Path.GetDirectoryName(Queue));
            File.WriteAllText(Queue, kept + Environment.NewLine + Path.Combine(home, "missing.docx") + Environment.NewLine);

            var log = Run();

            // Neither entry is deleted: the kept file is named in the log, one entry is refused
            // with the Unknown-drive message, and no line reports Success.
            Assert.Contains(kept, log);
            Assert.Contains("Couldn`t delete file because it is on Unknown.", log);
            Assert.DoesNotContain("Success", log);
            Assert.True(File.Exists(kept));
            // The queue is emptied even though nothing on it was deleted.
            Assert.Equal("", File.ReadAllText(Queue));
        }
    }
}
