using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using QRCoder;
using SOLRIFEN.ClientAPI;

namespace SOLRIFEN.Interface
{
    /// <summary>
    /// The add-ins' session with the document server: the client library's RDServer (Srv), logged
    /// in from Config and LoginClass, with the calls the add-ins and their dialogs make. The
    /// trailing bool of the data calls is the callers' own and changes nothing here.
    /// </summary>
    public class SOLRIFENServer
    {
        public RDServer Srv { get; private set; }

        /// <summary>The session for a data call: logged in again without asking when it is gone.</summary>
        RDServer Live => Connect(false) ? Srv : throw new InvalidOperationException("Not logged in to the server.");
        Dictionary<string, string> qrSetting;

        /// <summary>
        /// Reuses a live session, else logs in with the settings' server and SSO choice and the
        /// log-in held in LoginClass, else, when showlogin, lets the user log in through Setup.
        /// </summary>
        public bool Connect(bool showlogin = true)
        {
            if (IsConnected())
                return true;
            var config = Config.Load();
            if (config.ServerURL != "" && (config.SSO || LoginClass.Login != ""))
                LogIn(config.ServerURL, config.SSO, LoginClass.Login, LoginClass.Password, LoginClass.Domain);
            if (!IsConnected() && showlogin)
                using (var setting = new frmSetting(this))
                    setting.ShowDialog();
            return IsConnected();
        }

        public bool IsConnected()
        {
            try
            {
                return Srv?.LoginUser != null && Srv.Logined();
            }
            catch (Exception ex)
            {
                Helper.write_log(ex.Message);
                return false;
            }
        }

        /// <summary>Opens a session; returns "" or the server's reason.</summary>
        public string LogIn(string serverUrl, bool sso, string user, string password, long domain)
        {
            Srv = new RDServer(serverUrl);
            qrSetting = null;
            string error = sso ? Srv.loginSSO() : Srv.Login(user, password, domain);
            if (error != "")
                Helper.write_log("Log-in failed: " + error);
            return error;
        }

        public void LogOut()
        {
            if (IsConnected())
                Srv.Logout();
            Srv = null;
        }

        public string ServerURL() => Srv?.ServerURL ?? Config.Load().ServerURL;

        public ArrayList GetChildFolders(RDFolder folder, bool _) => folder.GetChildFolders();
        public ArrayList GetFolderFullPath(RDFolder folder, bool _) => folder.GetFolderFullPath();
        public List<object> GetMyFavor(int start, int count, bool _) => Live.GetMyFavorList(start, count, "", true);
        public List<RDDocument> GetRecentAccessDocument(bool _) => Live.GetRecentAccessDocument();
        public List<RDFolder> GetRecentAccessFolder(bool _) => Live.GetRecentAccessFolder();
        public List<object> GetDocumentTemplateList(long targetFolderId, long templateFolderId, bool _) => Live.GetDocumentTemplateList(targetFolderId, templateFolderId);
        public List<RDInbox> GetInbox(int offset, int length, bool _) => Live.GetInbox(offset, length);

        public RDQuerys.QueryResult GetQueryObject(string fId, string iId, int start, int count, bool thumbnail, bool includeSubFolder, string sortBy, bool sortAsc, string expression, bool _)
        {
            var srv = Live;
            return new RDQuerys(ref srv).GetQueryObject(fId, iId, start, count, thumbnail, includeSubFolder, sortBy, sortAsc, expression);
        }

        /// <summary>The folder a stored document is in.</summary>
        public long GetDocFolder(long fileId) => Convert.ToInt64(Live.GetDocumentById(fileId).ParentId);

        /// <summary>The document number stored with a document, "" when it has none.</summary>
        public string GetDocNumberByFileId(long fileId, bool _) =>
            Live.GetDocumentById(fileId).Node.SelectSingleNode("RDProperties/@" + DocNoField)?.Value ?? "";

        /// <summary>The index value a document's number is kept under on the server.</summary>
        public const string DocNoField = "DocNo";

        /// <summary>The next document number, from the numbering rule the server's QR-code settings name.</summary>
        public string nextID() => Live.GetRuleNextValue(Convert.ToInt64(QrSetting("DocNoRuleId")));

        /// <summary>Gives up the check-out of a document.</summary>
        public void UnlockDoc(int fileId, bool _ = false)
        {
            var reply = Live.DocumentsObj.Discard(fileId);
            Live.HandleResult(ref reply);
        }

        public Bitmap GetQRcode(string code)
        {
            using (var generator = new QRCodeGenerator())
            using (var data = generator.CreateQrCode(code, QRCodeGenerator.ECCLevel.Q))
            using (var qr = new QRCode(data))
                return qr.GetGraphic(4);
        }

        public string QRCodeSize => QrSetting("QRCodeSize");
        public string QRCodePositionX => QrSetting("QRCodePositionX");
        public string QRCodePositionY => QrSetting("QRCodePositionY");
        public string placeHolderPattern => QrSetting("PlaceHolderPattern");
        public string PreviewFileSizeLimit => QrSetting("PreviewFileSizeLimit");

        string QrSetting(string key)
        {
            if (qrSetting == null || qrSetting.Count == 0)
                qrSetting = Live.GetQrCodeSetting();
            return qrSetting.TryGetValue(key, out var value) ? value : "";
        }
    }
}
