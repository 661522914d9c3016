// Does installutil's part for an assembly's installer custom actions, where installutil can't:
// Mono's installutil refuses the /URL= and /SSO= options and gives an installer no Context. It
// loads the assembly, creates its installer classes (RunInstaller), gives each a Context whose
// Parameters hold the options as Windows' installutil passes them, and runs Install.
//
//   InstallerExample /URL=<server> /SSO=<0|1> <path of SOLRIFEN.Interface.dll>
using System;
using System.Collections;
using System.ComponentModel;
using System.Configuration.Install;
using System.IO;
using System.Linq;
using System.Reflection;

namespace InstallerExample
{
    static class Program
    {
        static int Main(string[] args)
        {
            var options = args.Where(a => a.StartsWith("/") && a.Contains("=")).ToList();
            var path = args.Except(options).LastOrDefault();
            if (path == null)
            {
                Console.Error.WriteLine("InstallerExample /URL=<server> /SSO=<0|1> <path of SOLRIFEN.Interface.dll>");
                return 1;
            }
            var assembly = Assembly.LoadFrom(Path.GetFullPath(path));
            foreach (var type in assembly.GetTypes().Where(t => typeof(Installer).IsAssignableFrom(t) && t.GetCustomAttribute<RunInstallerAttribute>()?.RunInstaller == true))
            {
                var installer = (Installer)Activator.CreateInstance(type);
                installer.Context = new InstallContext();
                // "/URL=http://host/" becomes the parameter URL with the value http://host/
                foreach (var option in options)
                    installer.Context.Parameters[option.Substring(1, option.IndexOf('=') - 1)] = option.Substring(option.IndexOf('=') + 1);
                installer.Install(new Hashtable());
                Console.WriteLine("Installed " + type.FullName);
            }
            return 0;
        }
    }
}
