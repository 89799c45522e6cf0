using System.Web;
using HouseBaseData;

/// <summary>
/// W4: what the device pop-ups use of the icon helper.
/// </summary>
public static partial class SmartIconHelper
{
    /// <summary>
    /// The address of the element's icon: the house's icon named by its SmartIconType, shown
    /// through the site's file page; empty when the house has no such icon.
    /// </summary>
    public static string CreateUrl(HBNode node, HttpApplicationState application)
    {
        string file = GetIconFullPath(node.ReadText("SmartIconType", string.Empty));
        return file == null ? string.Empty : Visi2Helper.GetImageUrl(file);
    }
}
