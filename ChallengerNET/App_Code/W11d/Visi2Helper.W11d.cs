using System;
using System.Collections.Generic;
using System.IO;
using System.Web.UI.WebControls;

public partial class Visi2Helper
{
    /// <summary>
    /// The templates of a device folder: the folders &lt;category&gt;.&lt;device&gt;.&lt;name&gt; in
    /// <see cref="TemplatePath"/>, each as an item showing the name, valued by the folder name.
    /// </summary>
    public static List<ListItem> GetTemplates(string category, string device)
    {
        List<ListItem> templates = new List<ListItem>();
        string prefix = category + "." + device + ".";
        if (!Directory.Exists(TemplatePath))
        {
            return templates;
        }
        List<string> folders = new List<string>(Directory.GetDirectories(TemplatePath));
        folders.Sort(StringComparer.OrdinalIgnoreCase);
        foreach (string folder in folders)
        {
            string name = Path.GetFileName(folder);
            if (name.Length > prefix.Length && name.StartsWith(prefix, StringComparison.OrdinalIgnoreCase))
            {
                templates.Add(new ListItem(name.Substring(prefix.Length), name));
            }
        }
        return templates;
    }

    /// <summary>
    /// Where backups are kept: the folder Backup beside the data root (as <see cref="TemplatePath"/>).
    /// </summary>
    public static string BackupPath
    {
        get { return Path.Combine(Path.GetDirectoryName(HouseBasePath), "Backup"); }
    }
}
