using System.IO;
using System.Web;
using HouseBaseData;
using InterfacesAndClasses;

public partial class Visi2Helper
{
    /// <summary>
    /// The node templates: the folder Templates beside the data root, as the manager's settings
    /// file lays them out (HomeBase_Root:./HouseBase, HomeBase_Templates:./Templates).
    /// </summary>
    public static string TemplatePath
    {
        get { return Path.Combine(Path.GetDirectoryName(HouseBasePath), "Templates"); }
    }

    public static string HtmlEncode(string s)
    {
        return HttpUtility.HtmlEncode(s ?? string.Empty);
    }

    /// <summary>
    /// Makes the node destFolder as a copy of the template folder templatePath (HouseBaseNode.
    /// InstantiateFromTemplate); with no template named, an empty node.
    /// </summary>
    public static HouseBaseAccess InstantiateFromTemplate(string templatePath, string destFolder, string desc)
    {
        if (string.IsNullOrEmpty(templatePath))
        {
            Directory.CreateDirectory(destFolder);
        }
        else
        {
            HouseBaseNode.InstantiateFromTemplate(templatePath, destFolder, desc);
        }
        return new HouseBaseAccess(destFolder);
    }
}
