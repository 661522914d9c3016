using System;
using System.IO;
using System.Xml.Linq;

namespace SOLRIFEN.Interface
{
    /// <summary>
    /// The add-ins' settings. Load reads the user's saved settings (config.xml in configPath), else
    /// the config.default that the installer writes beside this assembly, else the defaults.
    /// </summary>
    public class Config
    {
        /// <summary>The folder of the add-ins' log and the user's settings: %APPDATA%\Antelope, where SafeDelete logs too.</summary>
        public static string configPath => Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Antelope");

        public static string UserFile => Path.Combine(configPath, "config.xml");

        /// <summary>config.default beside this assembly where it was installed (its CodeBase, as the installer finds it, not a shadow copy).</summary>
        public static string DefaultFile => Path.Combine(Path.GetDirectoryName(Uri.UnescapeDataString(new UriBuilder(typeof(Config).Assembly.CodeBase).Path)), "config.default");

        public int DocPerPage { get; set; } = 20;
        public string ServerURL { get; set; } = "";
        /// <summary>"1" (or "true") to sign in with the Windows account.</summary>
        public string AllowSSO { get; set; } = "0";
        public string ShapeRegex { get; set; } = "";
        public bool GeneratePreview { get; set; } = true;
        string wordExts = ".DOC,.DOCX,.DOCM,.DOT,.DOTX,.DOTM,.RTF";
        string excelExts = ".XLS,.XLSX,.XLSM,.XLT,.XLTX,.XLTM,.CSV";
        string pptExts = ".PPT,.PPTX,.PPTM,.POT,.POTX";

        public bool SSO => AllowSSO == "1" || string.Equals(AllowSSO, "true", StringComparison.OrdinalIgnoreCase);

        public string GetWordExts() => wordExts;
        public string GetExcelExts() => excelExts;
        public string GetPptExts() => pptExts;

        public static Config Load()
        {
            foreach (var file in new[] { UserFile, DefaultFile })
                if (File.Exists(file))
                {
                    try
                    {
                        var x = XElement.Load(file);
                        string Read(string name, string or) => (string)x.Element(name) ?? or;
                        var c = new Config();
                        c.DocPerPage = int.TryParse(Read("DocPerPage", ""), out var n) && n > 0 ? n : c.DocPerPage;
                        c.ServerURL = Read("ServerURL", c.ServerURL);
                        c.AllowSSO = Read("AllowSSO", c.AllowSSO);
                        c.ShapeRegex = Read("ShapeRegex", c.ShapeRegex);
                        c.GeneratePreview = Read("GeneratePreview", "true") != "false";
                        c.wordExts = Read("WordExts", c.wordExts);
                        c.excelExts = Read("ExcelExts", c.excelExts);
                        c.pptExts = Read("PptExts", c.pptExts);
                        return c;
                    }
                    catch (Exception ex)
                    {
                        Helper.write_log("Config " + file + ": " + ex.Message);
                    }
                }
            return new Config();
        }

        public void Save(string path)
        {
            Directory.CreateDirectory(Path.GetDirectoryName(path));
            new XElement("Config",
                new XElement("DocPerPage", DocPerPage), new XElement("ServerURL", ServerURL), new XElement("AllowSSO", AllowSSO),
                new XElement("ShapeRegex", ShapeRegex), new XElement("GeneratePreview", GeneratePreview ? "true" : "false"),
                new XElement("WordExts", wordExts), new XElement("ExcelExts", excelExts), new XElement("PptExts", pptExts)).Save(path);
        }
    }
}
