using System.Drawing;
using System.IO;
using System.Text;
using System.Web;
using InterfacesAndClasses;

/// <summary>
/// What the map page uses of the icon helper.
/// </summary>
public static partial class SmartIconHelper
{
    /// <summary>
    /// The size of the device's map symbol: the symbol image the icon handler draws it on
    /// (~/Theme/Symbols/Map/Map&lt;smart icon&gt;.png, else MapLight.png, its fallback).
    /// </summary>
    public static Size GetImageSize(HouseBaseAccess node)
    {
        foreach (var name in new[] { "Map" + node.ReadText("SmartIconType"), "MapLight" })
        {
            var path = HttpContext.Current.Server.MapPath("~/Theme/Symbols/Map/" + name + ".png");
            if (!File.Exists(path)) continue;
            using (var image = Image.FromFile(path))
            {
                return image.Size;
            }
        }
        return Size.Empty;
    }

    /// <summary>
    /// The device's programs (its Prg* properties that are set), one line each, for the element's
    /// tooltip.
    /// </summary>
    public static string PreparePrgTooltips(string directory)
    {
        var tooltip = new StringBuilder();
        if (!Directory.Exists(directory)) return string.Empty;
        var node = new HouseBaseAccess(directory);
        foreach (var file in Directory.GetFiles(directory, "Prg*.txt"))
        {
            var name = Path.GetFileNameWithoutExtension(file);
            var prg = node.ReadText(name, string.Empty);
            if (string.IsNullOrWhiteSpace(prg)) continue;
            tooltip.Append("<br />" + HttpUtility.HtmlEncode(name) + ": " + HttpUtility.HtmlEncode(prg));
        }
        return tooltip.ToString();
    }
}
