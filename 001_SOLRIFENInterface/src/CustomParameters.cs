/*
 * Reads the installer's URL and SSO parameters from the install context once, at construction, and
 * keeps them read-only afterwards.
 */
using System.Configuration.Install;

namespace SOLRIFEN.Interface
{
    /// <summary>The installer's parameters: /URL=&lt;server&gt; and /SSO=&lt;0|1&gt;.</summary>
    public class CustomParameters
    {
        public string URL { get; }
        public string SSO { get; }

        public CustomParameters(InstallContext context)
        {
            URL = context.Parameters["URL"];
            SSO = context.Parameters["SSO"];
        }
    }
}
