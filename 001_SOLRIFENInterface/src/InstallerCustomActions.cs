/*
 * Installer custom action, marked with RunInstaller so setup tools invoke it. During Install it
 * reads the URL and SSO setup parameters. When both are given, it writes a config.default file
 * next to the installed assembly holding those values and 100 documents per page. The uninstall
 * and before-install hooks only defer to the base class, and the before-uninstall hook does
 * nothing.
 */
using System.ComponentModel;
using System.Configuration.Install;
using IO = System.IO;
using Uri = System.Uri;
using UriBuilder = System.UriBuilder;
using Assembly = System.Reflection.Assembly;

namespace SOLRIFEN.Interface
{
    [RunInstaller(true)]
    public class InstallerCustomActions : Installer
    {
        private System.ComponentModel.IContainer components = null;
        public InstallerCustomActions()
        {
            InitializeComponent();
        }

        // Override the 'OnBeforeInstall' method
        protected override void OnBeforeInstall(System.Collections.IDictionary
          savedState)
        {
            base.OnBeforeInstall(savedState);
        }

        // Override the 'Install' method
        public override void Install(System.Collections.IDictionary stateSaver)
        {
            CustomParameters cmd = new CustomParameters(Context);
            // Both parameters must be non-empty; otherwise no config file is written and only the
            // base install step runs.
            if (!string.IsNullOrEmpty(cmd.URL) && !string.IsNullOrEmpty(cmd.SSO))
            {
                Config conf = new Config();
                conf.DocPerPage = 100;
                conf.ServerURL = cmd.URL;
                conf.AllowSSO = cmd.SSO;
                // CodeBase is a file URI. UriBuilder and UnescapeDataString turn it into a local
                // path, so a folder shown as "My%20App" in the URI becomes "My App", and
                // GetDirectoryName then drops the assembly's file name.
                var codeBase = Assembly.GetExecutingAssembly().CodeBase;
                var uri = new UriBuilder(codeBase);
                string path = IO.Path.GetDirectoryName(Uri.UnescapeDataString(uri.Path));
                conf.Save(IO.Path.Combine(path, "config.default"));
            }

            base.Install(stateSaver);
        }

        // Override the 'OnBeforeUninstall' method
        protected override void OnBeforeUninstall(System.Collections.IDictionary
          savedState)
        {
        }

        // Override the 'Uninstall' method
        public override void Uninstall(System.Collections.IDictionary mySavedState)
        {
            base.Uninstall(mySavedState);
        }

        /// <summary>
        /// Best-effort delete: any exception, such as a missing or locked file, is ignored.
        /// </summary>
        private static void SafeDeleteFile(string file)
        {
            try
            {
                IO.File.Delete(file);
            }
            catch
            {
            }
        }

        private static void SafeDeleteDirectory(string directory)
        {
            try
            {
                // recursive: true removes the directory's contents as well; any failure is
                // ignored.
                IO.Directory.Delete(directory, recursive: true);
            }
            catch (System.Exception)
            {
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
        }
    }
}
