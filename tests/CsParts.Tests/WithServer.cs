using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using SOLRIFEN.Interface;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace CsParts.Tests
{
    /// <summary>
    /// Starts the document server stand-in in-process on a free port for each test, gives the
    /// add-ins' settings a folder of their own, and logs in through the Setup dialog.
    /// </summary>
    public abstract class WithServer : IDisposable
    {
        protected readonly DocServer.Server Server;
        protected readonly string Home = Path.Combine(Path.GetTempPath(), "backend-" + Guid.NewGuid().ToString("N"));

        protected WithServer()
        {
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Home, "config"));
            Server = new DocServer.Server(DocServer.Server.FreePort(), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seed.xml"), Path.Combine(Home, "data"));
            Server.Start();
        }

        public virtual void Dispose()
        {
            Server.Stop();
            Directory.Delete(Home, true);
        }

        protected static T[] All<T>(Control root) where T : Control =>
            root.Controls.Cast<Control>().SelectMany(c => (c is T t ? new[] { t } : new T[0]).Concat(All<T>(c))).ToArray();

        /// <summary>Answers the modal windows that open while an action runs, as a user would: each is handed to answer, which returns true once it is dealt with.</summary>
        protected static List<string> Answering(Func<Form, bool> answer, Action action)
        {
            var seen = new List<string>();
            var timer = new Timer { Interval = 100 };
            timer.Tick += (s, e) =>
            {
                foreach (var form in Application.OpenForms.Cast<Form>().ToList())
                    if (form.Modal && !seen.Contains(form.GetHashCode() + "") && answer(form))
                        seen.Add(form.GetHashCode() + "");
            };
            timer.Start();
            try { action(); } finally { timer.Stop(); }
            return seen;
        }

        protected static Button ButtonOf(Control root, string text) => All<Button>(root).Single(b => b.Text == text);

        /// <summary>A mouse click on the middle of the control lands on it: it lies inside its window and nothing covers it.</summary>
        protected static void AssertClickable(Control control)
        {
            Application.DoEvents();
            var form = control.FindForm();
            var point = control.PointToScreen(new Point(control.Width / 2, control.Height / 2));
            Control at = form, next;
            while ((next = at.GetChildAtPoint(at.PointToClient(point))) != null)
                at = next;
            Assert.True(at == control && form.ClientRectangle.Contains(form.PointToClient(point)), control.Text + " is covered by " + at.GetType().Name);
        }

        /// <summary>Logs in as a user does: Setup, server address, name and password, Log in.</summary>
        protected SOLRIFENServer LoggedIn(string user = "admin", string password = "admin")
        {
            var server = new SOLRIFENServer();
            using (var setting = new frmSetting(server))
            {
                setting.Show();
                var boxes = All<TextBox>(setting);
                boxes[0].Text = Server.Url;
                boxes[1].Text = user;
                boxes[2].Text = password;
                ButtonOf(setting, "Log in").PerformClick();
                Assert.True(setting.SessionChanged);
            }
            return server;
        }
    }
}
