using System.IO;
using System.Web;
using InterfacesAndClasses;

/// <summary>
/// The members the map pages use.
/// </summary>
public partial class Visi2Helper
{
    /// <summary>
    /// A property of the map (node Maps\&lt;map&gt; of the data root), empty when not set.
    /// </summary>
    public string GetMapParameter(string map, string name)
    {
        return new HouseBaseAccess(Path.Combine(HouseBasePath, "Maps", map ?? string.Empty)).ReadText(name, string.Empty);
    }

    /// <summary>
    /// A value of the shop's cart kept per session (see SetShopParameter).
    /// </summary>
    public string GetShopParameter(string name, string defaultValue)
    {
        var value = HttpContext.Current.Session["Shop_" + name] as string;
        return value ?? defaultValue;
    }
}
