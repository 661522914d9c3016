/*
 * Checks the add-ins' settings, installer action, session and server-given values, each against
 * the fresh server and settings folder that WithServer sets up. Config tests compare what Load
 * returns with no file, after Save, and after the installer action writes DefaultFile. The session
 * tests show that a log-in is kept beyond one SOLRIFENServer object: a new instance connects
 * without a prompt, and after Log out none can. The last test reads document numbers, folders, QR
 * codes and locks from the seeded data.
 */
using System;
using System.Collections;
using System.Configuration.Install;
using System.Drawing;
using System.IO;
using System.Linq;
using SOLRIFEN.Interface;
using Xunit;

namespace CsParts.Tests
{
    /// <summary>001: the settings, the add-ins' session and the rules the add-ins rest on.</summary>
    public class InterfaceTests : WithServer
    {
        [Fact]
        public void SettingsFallBackToDefaultsAndRoundTrip()
        {
            // The settings folder is new for each test, so Load sees no file and gives its
            // defaults.
            var defaults = Config.Load();
            Assert.Equal("", defaults.ServerURL);
            Assert.Equal(20, defaults.DocPerPage);
            Assert.Contains(".DOCX", defaults.GetWordExts().Split(','));

            // AllowSSO is kept as the string "1" and read back as the boolean SSO.
            var config = new Config { ServerURL = Server.Url, AllowSSO = "1", DocPerPage = 5, ShapeRegex = "X[0-9]+" };
            // Load picks up the file saved to UserFile.
            config.Save(Config.UserFile);
            var back = Config.Load();
            Assert.Equal(Server.Url, back.ServerURL);
            Assert.True(back.SSO);
            Assert.Equal(5, back.DocPerPage);
            Assert.Equal("X[0-9]+", back.ShapeRegex);
        }

        /// <summary>The context an installer host hands the action, with the parameters given to it.</summary>
        static InstallContext Host(params (string name, string value)[] parameters)
        {
            // A parameter name given twice keeps its last value, because the indexer overwrites.
            var context = new InstallContext();
            foreach (var (name, value) in parameters)
                context.Parameters[name] = value;
            return context;
        }

        [Fact]
        public void TheInstallerActionWritesTheDefaultSettingsItsParametersGive()
        {
            try
            {
                // The URL and SSO parameters make the action write DefaultFile, whose page size
                // reads 100 rather than the default 20.
                new InstallerCustomActions { Context = Host(("URL", Server.Url), ("SSO", "1")) }.Install(new Hashtable());
                Assert.True(File.Exists(Config.DefaultFile));
                var config = Config.Load();
                Assert.Equal(Server.Url, config.ServerURL);
                Assert.True(config.SSO);
                Assert.Equal(100, config.DocPerPage);

                // Removing the first file first means the next assertion sees only what the second
                // call wrote.
                File.Delete(Config.DefaultFile);
                // Given a URL but no SSO parameter, the action writes no default file.
                new InstallerCustomActions { Context = Host(("URL", Server.Url)) }.Install(new Hashtable());
                Assert.False(File.Exists(Config.DefaultFile));
            }
            finally
            {
                // Removed whatever the outcome, so no later Config.Load reads it.
                File.Delete(Config.DefaultFile);
            }
        }

        [Fact]
        public void ConnectLogsInThroughSetupAndReusesTheSession()
        {
            // LoggedIn has already stored the server address and session, so Connect(false)
            // succeeds without showing a log-in.
            var server = LoggedIn();
            Assert.True(server.Connect(false));
            Assert.Equal("admin", server.Srv.LoginUser.Name);
            Assert.Equal(Server.Url, Config.Load().ServerURL);

            // A separate instance connects too, so the session outlives the object that opened it.
            var second = new SOLRIFENServer();
            Assert.True(second.Connect(showlogin: false));

            using (var setting = new frmSetting(server))
            {
                setting.Show();
                // Logging out ends the session for every instance: the first reports not
                // connected, and a fresh one cannot connect.
                ButtonOf(setting, "Log out").PerformClick();
                Assert.True(setting.SessionChanged);
            }
            Assert.False(server.IsConnected());
            Assert.False(new SOLRIFENServer().Connect(false));
        }

        [Fact]
        public void AWrongPasswordLeavesNoSession()
        {
            var server = new SOLRIFENServer();
            // A failed log-in returns the error text rather than throwing.
            Assert.Equal("Invalid user name or password.", server.LogIn(Server.Url, false, "admin", "wrong", 0));
            Assert.False(server.Connect(false));
        }

        [Fact]
        public void NumbersFoldersAndQrCodesComeFromTheServer()
        {
            var server = LoggedIn();
            // Each call takes the next number, and the server is fresh per test, so numbering
            // starts at URA000001.
            Assert.Equal("URA000001", server.nextID());
            Assert.Equal("URA000002", server.nextID());
            Assert.Equal(2, server.GetDocFolder(3));
            // File 3 carries URA000100 from the seed data; file 6 has no number and gives an empty
            // string.
            Assert.Equal("URA000100", server.GetDocNumberByFileId(3, false));
            Assert.Equal("", server.GetDocNumberByFileId(6, false));
            Assert.Equal("55", server.QRCodeSize);
            Assert.Equal("[DOCNO]", server.placeHolderPattern);
            // The limit is compared after conversion to double.
            Assert.Equal(10.0, Convert.ToDouble(server.PreviewFileSizeLimit));

            // The code is square, with a white corner pixel and a black pixel further in.
            using (Bitmap qr = server.GetQRcode("URA000001"))
            {
                Assert.Equal(qr.Width, qr.Height);
                Assert.Equal(Color.White.ToArgb(), qr.GetPixel(0, 0).ToArgb());
                Assert.Equal(Color.Black.ToArgb(), qr.GetPixel(17, 17).ToArgb());
            }

            // The check-out goes straight through Srv; UnlockDoc releases it, and unlocking a
            // document that is not checked out throws.
            server.Srv.DocumentsObj.CheckOut(3);
            Assert.True(server.Srv.GetDocumentById(3).isCheckedOut);
            server.UnlockDoc(3);
            Assert.False(server.Srv.GetDocumentById(3).isCheckedOut);
            Assert.Throws<Exception>(() => server.UnlockDoc(3));
        }
    }
}
