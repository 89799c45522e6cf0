using System.Collections.Generic;
using System.IO;

namespace InterfacesAndClasses2
{
    public static class InstallationHelper
    {
        /// <summary>
        /// The start installation; each installed system has a folder under its "ProcessControl".
        /// </summary>
        private const string StartInstallationPath = @"C:\AltaVioStartInstallation\";

        /// <summary>
        /// The installed systems and their versions: the folder name of each system under
        /// ProcessControl with the text of its "version.txt". Systems without that file are left
        /// out; with no start installation the list is empty.
        /// </summary>
        public static List<KeyValuePair<string, string>> GetAllVersions()
        {
            var result = new List<KeyValuePair<string, string>>();
            string processControl = Path.Combine(StartInstallationPath, "ProcessControl");
            if (Directory.Exists(processControl))
            {
                foreach (string directory in Directory.GetDirectories(processControl))
                {
                    string versionFile = Path.Combine(directory, "version.txt");
                    if (File.Exists(versionFile))
                    {
                        result.Add(new KeyValuePair<string, string>(Path.GetFileName(directory), File.ReadAllText(versionFile)));
                    }
                }
            }
            return result;
        }
    }
}
