using System.Collections.Generic;
using System.IO;
using System.Web;
using InterfacesAndClasses;

public static partial class SmartIconHelper
{
    /// <summary>
    /// The names (without extension) of the house's own icons in the data root's Icons folder;
    /// empty when it has none.
    /// </summary>
    public static List<string> GetIconListFromHouseBase()
    {
        List<string> icons = new List<string>();
        string folder = Path.Combine(Visi2Helper.HouseBasePath, "Icons");
        if (Directory.Exists(folder))
        {
            foreach (string file in Directory.GetFiles(folder))
            {
                icons.Add(Path.GetFileNameWithoutExtension(file));
            }
        }
        return icons;
    }

    /// <summary>
    /// The address of the device's icon as it would look with the given smart icon, for the
    /// preview on the visualisation tab.
    /// </summary>
    public static string CreatePreviewSmartIconUrl(HouseBaseAccess node, string smartIconType)
    {
        return MapElementUrl + "type=" + HouseBaseHelper.GetHouseBaseType(node).ToString().ToLower()
            + "&smarticon=" + HttpUtility.UrlEncode(smartIconType)
            + "&value=" + HttpUtility.UrlEncode(node.ReadText("ProcValue", "0"));
    }
}
