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
        return GetTemplatesByTemplateType(category + "." + device + ".", null);
    }

    /// <summary>
    /// Where backups are kept: the folder Backup beside the data root (as <see cref="TemplatePath"/>).
    /// </summary>
    public static string BackupPath
    {
        get { return Path.Combine(Path.GetDirectoryName(HouseBasePath), "Backup"); }
    }
}
