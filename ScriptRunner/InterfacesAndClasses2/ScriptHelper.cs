using System;
using System.IO;
using System.Linq;
using System.Web.UI.WebControls;

namespace InterfacesAndClasses2.ScriptRunner
{
    /// <summary>
    /// Choice lists for the script assistant's drop-downs, read from the data root. Only the
    /// members whose job is plain from their callers are here.
    /// </summary>
    public static class ScriptHelper
    {
        /// <summary>
        /// The sub folders (nodes) of <paramref name="path"/> matching <paramref name="pattern"/>,
        /// by name; none if the folder is missing.
        /// </summary>
        public static ListItem[] GetDirsFromLocation(string path, string pattern)
        {
            if (!Directory.Exists(path)) return new ListItem[0];
            return Directory.GetDirectories(path, pattern)
                .Select(Path.GetFileName)
                .OrderBy(name => name, StringComparer.OrdinalIgnoreCase)
                .Select(name => new ListItem(name, name))
                .ToArray();
        }

        /// <summary>
        /// The files in <paramref name="path"/> matching <paramref name="pattern"/>, by name;
        /// without their extension if <paramref name="withoutExtension"/> (properties).
        /// </summary>
        public static ListItem[] GetFilesFromLocation(string path, string pattern, bool withoutExtension)
        {
            if (!Directory.Exists(path)) return new ListItem[0];
            return Directory.GetFiles(path, pattern)
                .Select(file => withoutExtension ? Path.GetFileNameWithoutExtension(file) : Path.GetFileName(file))
                .OrderBy(name => name, StringComparer.OrdinalIgnoreCase)
                .Select(name => new ListItem(name, name))
                .ToArray();
        }

        /// <summary>
        /// The entries of a list property such as InGroups ("a;b;"), one item each.
        /// </summary>
        public static ListItem[] GetValuesFromFile(string path, string fileName)
        {
            string file = Path.Combine(path, fileName);
            if (!File.Exists(file)) return new ListItem[0];
            return File.ReadAllText(file, System.Text.Encoding.Default)
                .Split(new[] { ';', '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries)
                .Select(value => value.Trim())
                .Where(value => value.Length > 0)
                .Select(value => new ListItem(value, value))
                .ToArray();
        }
    }
}
