/*
 * Logs when a named timing starts, and how many milliseconds have passed when it stops. The
 * constructor starts the timing and Dispose stops it, so a using block logs how long its body
 * took.
 */
using System;
using System.Diagnostics;

namespace SOLRIFEN.Interface
{
    public sealed class TimeLogger : IDisposable
    {
        private System.Diagnostics.Stopwatch watch;

        public string Title { get; set; }

        public TimeLogger(string title)
        {
            Title = title;
            watch = new System.Diagnostics.Stopwatch();
            Start();
        }

        public void Dispose()
        {
            Stop();
        }

        public void Start()
        {
            Helper.write_log(Title + " started");
            // Restart sets elapsed time back to zero, so calling Start again times from that
            // point.
            watch.Restart();
        }

        public void Stop()
        {
            watch.Stop();
            Helper.write_log(string.Format("{0} Stopped, Elapsed:{1}ms", Title, watch.ElapsedMilliseconds));
        }
    }
}
