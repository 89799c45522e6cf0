using System;
using System.IO;

namespace InterfacesAndClasses2
{
    /// <summary>
    /// Reads values of an INI file, e.g. the URL of a ".url" or ".link" shortcut.
    /// </summary>
    public class IniHelper
    {
        private readonly string _path;

        public IniHelper(string iniPath)
        {
            _path = iniPath;
        }

        /// <summary>
        /// Section and key names ignore case, as in Windows; a missing section or key gives an empty
        /// string.
        /// </summary>
        public string IniReadValue(string section, string key)
        {
            bool inSection = false;
            foreach (string rawLine in File.ReadAllLines(_path))
            {
                string line = rawLine.Trim();
                if (line.StartsWith("[") && line.EndsWith("]"))
                {
                    inSection = string.Equals(line.Substring(1, line.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase);
                    continue;
                }
                int separator = line.IndexOf('=');
                if (inSection && separator > 0 &&
                    string.Equals(line.Substring(0, separator).Trim(), key, StringComparison.OrdinalIgnoreCase))
                {
                    return line.Substring(separator + 1).Trim();
                }
            }
            return string.Empty;
        }
    }
}
