using System.Web;
using HouseBaseData;
using InterfacesAndClasses;

/// <summary>
/// What the device pop-ups use of the icon helper.
/// </summary>
public static partial class SmartIconHelper
{
    /// <summary>
    /// The address of the element's icon, as for its HouseBaseAccess (the icon handler draws it).
    /// </summary>
    public static string CreateUrl(HBNode node, HttpApplicationState application)
    {
        return CreateUrl(new HouseBaseAccess(node.HouseBasePath), application);
    }
}
