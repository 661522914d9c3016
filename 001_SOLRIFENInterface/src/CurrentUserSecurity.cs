using System.Security.AccessControl;
using System.Security.Principal;

namespace SafeDelete
{
    /// <summary>The check for the AlphaFS file that Helper.CouldDelete passes.</summary>
    internal partial class CurrentUserSecurity
    {
        public bool HasAccess(Alphaleonis.Win32.Filesystem.FileInfo file, FileSystemRights right)
        {
            return HasFileOrDirectoryAccess(right, file.GetAccessControl().GetAccessRules(true, true, typeof(SecurityIdentifier)));
        }
    }
}
