/*
 * Deletes files to the Recycle Bin: CleanFile gathers paths from the work folder's ToBeDelete.txt
 * plus an optional path from the command line, and sends each one through CouldDelete before
 * deleting it. CouldDelete only approves existing files on removable, fixed, network or RAM drives
 * where CurrentUserSecurity finds a Delete right. After a successful delete, a same-named .txt
 * beside the file is also removed, unless a converted sibling exists. Each step is appended to a
 * daily log under the user's application data folder, and clear_log keeps that folder to about
 * seven logs.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Runtime.InteropServices;
using System.Threading;

namespace SafeDelete
{
    class Program
    {
        [DllImport("shell32.dll", CharSet = CharSet.Auto)]
        private static extern int SHFileOperation(ref SHFILEOPSTRUCT FileOp);

        private const int FO_DELETE = 3;
        private const int FOF_ALLOWUNDO = 0x40;
        private const int FOF_NOCONFIRMATION = 0x0010;


        /// <summary>
        /// Sends the path to the shell's delete operation, which moves it to the Recycle Bin
        /// without asking the user.
        /// </summary>
        public static void DeleteFileOrFolder(string path)
        {
            SHFILEOPSTRUCT fileop = new SHFILEOPSTRUCT();
            fileop.wFunc = FO_DELETE;
            // The shell reads pFrom as a list of paths ended by an empty entry, so the extra nulls
            // end the list: "C:\a.doc" becomes "C:\a.doc\0\0".
            fileop.pFrom = path + '\0' + '\0';
            fileop.fFlags = FOF_ALLOWUNDO | FOF_NOCONFIRMATION;
            // The shell's return code is ignored; CleanFile judges success by checking whether the
            // file still exists.
            SHFileOperation(ref fileop);
        }

        static void Main(string[] args)
        {
            string workFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working");
            try
            {
                clear_log();   //Log Cleaner

                Version vs = typeof(Program).Assembly.GetName().Version;
                string version = string.Format("{0}.{1}.{2}", vs.Major, vs.Minor, vs.Build);
                write_log($"SafeDelete version: {version}");
                write_log(string.Join(" ", args));

                var targets = new List<string>();
                // Only args[0] is used as a target, and only after an 8000 ms pause; any further
                // arguments are only logged.
                if (args.Length > 0)
                {
                    //sleep 8s before deleting
                    Thread.Sleep(8000);

                    var name = args[0];
                    write_log($"Delete {name}");
                    targets.Add(name);
                }
                // Runs even without arguments, so the saved list is still processed.
                CleanFile(targets);
            }
            catch (Exception e)
            {
                write_log(e.Message);
                write_log(e.StackTrace);
            }            
        }

        private static void CleanFile(List<string> targets)
        {
            string workFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "eSOLRIFEN Working\\");
            string toBeDeleteFilePath = Path.Combine(workFolder, "ToBeDelete.txt");
            List<string> list = new List<string>();

            write_log($"Inside clean file:");
            if (File.Exists(toBeDeleteFilePath))
            {
                using (var reader = new StreamReader(toBeDeleteFilePath))
                {
                    string line;
                    while ((line = reader.ReadLine()) != null)
                    {
                        list.Add(line);
                        write_log(line);
                    }
                }
            }
            // Saved entries come first and the command-line target is tried last.
            list.AddRange(targets);

            write_log($"Start delete file:");
            for (int i = 0; i < list.Count; i++)
            {
                try
                {
                    if (CouldDelete(list[i]))
                    {
                        var extension = Path.GetExtension(list[i]);

                        //A sibling file whose extension ends in an extra "x" means the format was converted
                        var tempFile = Path.ChangeExtension(list[i], extension + "x");

                        // For "a.doc" the sibling is "a.docx", so a file counts as converted only
                        // when both files exist before deletion.
                        bool isConvertedFormat = File.Exists(list[i]) && File.Exists(tempFile);

                        if (File.Exists(list[i]))
                            DeleteFileOrFolder(list[i]);

                        // Success means the file is gone, whatever the shell reported.
                        if (!File.Exists(list[i]))
                        {
                            // For "C:\x\a.doc" this is "C:\x\a.txt".
                            var fileNotext = Path.Combine(Path.GetDirectoryName(list[i]), Path.GetFileNameWithoutExtension(list[i]) + ".txt");
                            list[i] = "";
                            write_log("Success");
                            if (isConvertedFormat)
                                write_log("It seems like converting format, so keep the .txt");
                            else if (File.Exists(fileNotext))
                                File.Delete(fileNotext);
                        }
                        else
                        {
                            write_log("Fail");
                        }
                    }
                    else continue;
                }
                catch (Exception e)
                {
                    write_log(e.ToString());
                }
            }
            // The list file is emptied after every entry has been tried, whatever each outcome
            // was.
            File.WriteAllText(toBeDeleteFilePath, String.Empty);
        }

        /// <summary>
        /// Any error, including a failed delete of one log, is swallowed so that logging cleanup
        /// never stops the run.
        /// </summary>
        public static void clear_log()
        {
            try
            {
                string LOG_DIRECTORY = Path.Combine(
                    Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Antelope");
                if (!Directory.Exists(LOG_DIRECTORY))
                    Directory.CreateDirectory(LOG_DIRECTORY);
                List<string> files = new List<string>(Directory.GetFiles(LOG_DIRECTORY, "delete_log.*.txt"));
                string LOG_FILE = Path.Combine(LOG_DIRECTORY, "delete_log." + DateTime.Now.ToString("yyyyMMdd") + ".txt");
                if (files.Count > 7)
                {
                    // The date in the names is yyyyMMdd, so sorting by name puts the oldest logs
                    // first; with 9 logs, the first two are removed.
                    files.Sort();
                    while (files.Count > 7)
                    {
                        string file = files[0];
                        // Today's log is never deleted, but it still leaves the count, so one
                        // fewer old file is removed when it sorts first.
                        if (file != LOG_FILE)
                        {
                            try
                            {
                                File.Delete(file);
                            }
                            catch { }
                        }
                        files.RemoveAt(0);
                    }
                }
            }
            catch { }
        }

        /// <summary>
        /// Opens, appends to and closes today's log on each call; errors are not caught here.
        /// </summary>
        public static void write_log(string message)
        {
            string LOG_DIRECTORY = Path.Combine(
            Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Antelope");
            if (!Directory.Exists(LOG_DIRECTORY))
                Directory.CreateDirectory(LOG_DIRECTORY);
            string LOG_FILE = Path.Combine(LOG_DIRECTORY, "delete_log." + DateTime.Now.ToString("yyyyMMdd") + ".txt");
            using (var w = new StreamWriter(LOG_FILE, true))
            {
                w.WriteLine(string.Format("{0} - {1}", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff"), message));
            }
        }

        /// <summary>
        /// Returns true only for an existing file with a Delete right; directories, missing paths
        /// and any exception give false.
        /// </summary>
        private static bool CouldDelete(string file)
        {
            try
            {
                var item = new FileInfo(file);
                if (item.Exists)
                {
                    write_log("Delete " + file);
                    var DRIVE = DriveType.Unknown;
                    var bytes = (byte)file.ToUpper()[0];

                    // After ToUpper, a first character from 'A' to 'Z' means a drive letter, whose
                    // type is read only when the drive is ready; a leading backslash is treated as
                    // a network path.
                    if ((65 <= bytes) && (bytes <= 90))
                    {
                        var driveInfo = new DriveInfo(item.Directory.Root.FullName);
                        if (driveInfo.IsReady)
                            DRIVE = driveInfo.DriveType;
                    }
                    else if (bytes == 92)
                        DRIVE = DriveType.Network;
                    // Unknown, CD-ROM and no-root drives, including drives that are not ready,
                    // fall to the default branch and are refused.
                    switch (DRIVE)
                    {
                        case DriveType.Removable:
                        case DriveType.Fixed:
                        case DriveType.Network:
                        case DriveType.Ram:
                            //Check if user has access right to delete file.
                            var secCurrentUser = new CurrentUserSecurity();
                            if (secCurrentUser.HasAccess(item, System.Security.AccessControl.FileSystemRights.Delete)) return true;
                            else write_log("Couldn`t delete file because did not have delete right.");                            
                            break;
                        default:
                            {
                                write_log($"Couldn`t delete file because it is on {DRIVE}.");
                            }
                            break;
                    }
                }
            }
            catch (Exception e)
            {
                write_log(e.Message);
                write_log(e.StackTrace);
            }
            return false;
        }

        /// <summary>
        /// Field order and types follow the native shell structure, because it is passed by
        /// reference to SHFileOperation.
        /// </summary>
        [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Auto)]
        public struct SHFILEOPSTRUCT
        {
            public IntPtr hwnd;
            [MarshalAs(UnmanagedType.U4)]
            public int wFunc;
            public string pFrom;
            public string pTo;
            public short fFlags;
            [MarshalAs(UnmanagedType.Bool)]
            public bool fAnyOperationsAborted;
            public IntPtr hNameMappings;
            public string lpszProgressTitle;
        }
    }

}
