using System.Web;
using InterfacesAndClasses;

public static partial class SmartIconHelper
{
    // The icon handler ~/_Library/MapElement.aspx (078) draws a device's icon from the query it is
    // given (type, smarticon, value, color).
    private const string MapElementUrl = "/Visi2/_Library/MapElement.aspx?";

    /// <summary>
    /// The address of the icon of a device as it stands now: its kind, its smart icon and its
    /// value.
    /// </summary>
    public static string CreateUrl(HouseBaseAccess node, HttpApplicationState application)
    {
        return MapElementUrl + "type=" + HouseBaseHelper.GetHouseBaseType(node).ToString().ToLower()
            + "&smarticon=" + HttpUtility.UrlEncode(node.ReadText("SmartIconType"))
            + "&value=" + HttpUtility.UrlEncode(node.ReadText("ProcValue", "0"));
    }

    /// <summary>
    /// The address of the icon of a device of this kind showing the given value (and colour).
    /// </summary>
    public static string CreateSmartIcon(PopUpType type, string smartIconType, double value, string color = null)
    {
        string url = MapElementUrl + "type=" + type.ToString().ToLower() + "&smarticon=" + HttpUtility.UrlEncode(smartIconType)
            + "&value=" + value.ToString(System.Globalization.CultureInfo.InvariantCulture);
        return string.IsNullOrEmpty(color) ? url : url + "&color=" + HttpUtility.UrlEncode(color);
    }
}
