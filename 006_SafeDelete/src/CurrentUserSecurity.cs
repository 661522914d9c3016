using System;
using System.IO;
using System.Security.AccessControl;
using System.Security.Principal;

namespace SafeDelete
{
    /// <summary>
    /// This class helps to check the current windows user if has the specific file or directory right or not,
    /// even the user in a user group or not.
    /// </summary>
    /// <remarks>
    /// Usage:
    /// The only suggested way to create an object of CurrentUserSecurity is using the default construct method.
    /// This method will help to setup the current user and pricipal.
    /// </remarks>
    internal partial class CurrentUserSecurity
    {
        //the current windows user
        private readonly WindowsIdentity _currentUser;

        //the current principal
        private readonly WindowsPrincipal _currentPrincipal;

        /// <summary>
        /// Default constructor: setup current user & principal.
        /// </summary>
        public CurrentUserSecurity()
        {
            // Identity and principal are captured once, so the checks reflect the token of the
            // running process at construction.
            _currentUser = WindowsIdentity.GetCurrent();
            _currentPrincipal = new WindowsPrincipal(_currentUser);
        }

        /// <summary>
        /// To tell if the current user has access right to a specific Dir
        /// </summary>
        /// <param name="directory">the specific directory</param>
        /// <param name="right">the right enum</param>
        /// <returns>true/false</returns>
        public bool HasAccess(DirectoryInfo directory, FileSystemRights right)
        {
            // Both explicit and inherited rules are read, with identities as SIDs so they compare
            // directly against the user and group SIDs.
            AuthorizationRuleCollection acl = directory.GetAccessControl().GetAccessRules(true, true, typeof(SecurityIdentifier));

            return HasFileOrDirectoryAccess(right, acl);
        }

        /// <summary>
        /// To tell if current user has access right to a sepcific file
        /// </summary>
        /// <param name="file">the specific file</param>
        /// <param name="right">the right enum</param>
        /// <returns>true/false</returns>
        public bool HasAccess(FileInfo file, FileSystemRights right)
        {
            AuthorizationRuleCollection acl = file.GetAccessControl().GetAccessRules(true, true, typeof(SecurityIdentifier));

            return HasFileOrDirectoryAccess(right, acl);
        }

        #region Private Methods
        /// <summary>
        /// To check if a user in the AccessRuleCollection has access right.
        /// </summary>
        /// <param name="right">the right enum</param>
        /// <param name="acl">the AccessRuleCollection</param>
        /// <returns>true/false</returns>
        private bool HasFileOrDirectoryAccess(FileSystemRights right, AuthorizationRuleCollection acl)
        {
            // Set the return value to false
            bool allowed = false;
            // With no matching rules at all, both flags stay false and the method returns false.
            bool inheritedAllowed = false;
            bool inheritedDenied = false;

            for (int i = 0; i < acl.Count; i++)
            {
                //current Rule
                var rule = (FileSystemAccessRule)acl[i];
                // A rule matches when its SID is the user's own or a group the principal belongs
                // to; the cast assumes the rules were read as SecurityIdentifier, as both
                // HasAccess overloads request.
                if (_currentUser.User.Equals(rule.IdentityReference) || _currentPrincipal.IsInRole((SecurityIdentifier)rule.IdentityReference))
                {
                    //Tell matching rule (in ACL) of this user/user group deny access.
                    if (rule.AccessControlType.Equals(AccessControlType.Deny))
                    {
                        // Every requested bit must be covered by the rule, so a Deny holding only
                        // some of the bits in a combined right does not block it.
                        if ((rule.FileSystemRights & right) == right)
                        {
                            //the rule is inherited permission - record it and continue
                            if (rule.IsInherited)
                            {
                                // An inherited deny only vetoes inherited allows; an explicit
                                // allow found anywhere in the list still wins over it.
                                inheritedDenied = true;
                                // Skipping here also skips the Allow test below, which cannot
                                // match a Deny rule anyway.
                                continue;
                            }
                            //Explicit deny rule must return false directly.
                            else return false;

                        }
                    }

                    //Tell if current user has the access right: test the flags 
                    if (rule.AccessControlType.Equals(AccessControlType.Allow))
                    {
                        // Allows are matched per rule, so partial rights spread over several rules
                        // never add up to a grant.
                        if ((rule.FileSystemRights & right) == right)
                        {
                            //the rule is inherited permission - record it and continue
                            if (rule.IsInherited)
                            {
                                // Remembered rather than returned, because a later inherited deny
                                // must still be able to cancel it.
                                inheritedAllowed = true;
                                continue;
                            }
                            //Explicit allow rule (can overrule inherited permissions)
                            else allowed = true;

                        }
                    }
                }
            }

            //explicit allowed right
            if (allowed) return true;
            //if no explicit allowed then use whether inherited allowed and inherited denied
            return (inheritedAllowed && !inheritedDenied);
        }
        #endregion
    }
}
