using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using System.Web;
using InterfacesAndClasses;

/// <summary>
/// The building's overview map (node Maps\_Overview of the data root, image map.png or
/// map.jpg, as EditMap uploads it) and the area each map covers on it. Written from its callers
/// (ShowMap, EditMap); it stands nowhere else. The areas are kept on the overview node, one line
/// "map;x;y;width;height" per map (in the overview image's pixels), so that they outlive nothing
/// but the maps they belong to.
/// </summary>
public static class MapHelper
{
    private const string AreasProperty = "Areas";

    private static string OverviewPath
    {
        get { return Path.Combine(Visi2Helper.HouseBasePath, "Maps", "_Overview"); }
    }

    /// <summary>
    /// The overview map's image file, empty when there is none.
    /// </summary>
    public static string GetOverviewMap()
    {
        foreach (var name in new[] { "map.png", "map.jpg" })
        {
            var path = Path.Combine(OverviewPath, name);
            if (File.Exists(path)) return path;
        }
        return string.Empty;
    }

    /// <summary>
    /// The address of the overview map's image (drawn by the image generator at its own size), in
    /// the inverted theme if asked.
    /// </summary>
    public static string GetOverviewMapHref(bool inverted)
    {
        var size = Size.Empty;
        var overviewMap = GetOverviewMap();
        if (!string.IsNullOrEmpty(overviewMap))
        {
            using (var image = Image.FromFile(overviewMap))
            {
                size = image.Size;
            }
        }
        var href = "/Visi2/UserControls/ControlImageGenerator.aspx?Type=floorplan&Map=" + Visi2Helper.UrlEncode(OverviewPath)
            + "&W=" + size.Width + "&H=" + size.Height;
        if (inverted) href += "&Theme=Inverted";
        return href;
    }

    /// <summary>
    /// The area of the map on the overview map (empty when it has none); doubled for the editor,
    /// which shows the overview map at 200%.
    /// </summary>
    public static Rectangle LoadMapArea(string map, bool doubled = false)
    {
        Rectangle rectangle;
        if (!ReadAreas().TryGetValue(map ?? string.Empty, out rectangle)) return Rectangle.Empty;
        return doubled ? new Rectangle(rectangle.X * 2, rectangle.Y * 2, rectangle.Width * 2, rectangle.Height * 2) : rectangle;
    }

    /// <summary>
    /// Keeps the map's area ("x,y,width,height" as the editor's area field gives it; halved when
    /// it comes from the editor's 200% view), or drops it when the area is to be ignored.
    /// </summary>
    public static void SaveMapArea(string map, string area, bool ignoreArea, bool doubled)
    {
        var areas = ReadAreas();
        areas.Remove(map);
        if (!ignoreArea)
        {
            var values = (area ?? string.Empty).Split(new[] { ',', ';' }, StringSplitOptions.RemoveEmptyEntries)
                .Select(value => { int number; return int.TryParse(value.Replace("px", string.Empty).Trim(), out number) ? (int?)number : null; })
                .ToList();
            if (values.Count == 4 && values.All(value => value.HasValue))
            {
                var rectangle = new Rectangle(values[0].Value, values[1].Value, values[2].Value, values[3].Value);
                if (doubled) rectangle = new Rectangle(rectangle.X / 2, rectangle.Y / 2, rectangle.Width / 2, rectangle.Height / 2);
                areas[map] = rectangle;
            }
        }
        WriteAreas(areas);
    }

    /// <summary>
    /// Drops the areas of maps that no longer exist.
    /// </summary>
    public static void MapAreaRemoveNonExistingMaps()
    {
        var areas = ReadAreas();
        foreach (var map in areas.Keys.ToList())
        {
            if (!Directory.Exists(Path.Combine(Visi2Helper.HouseBasePath, "Maps", map))) areas.Remove(map);
        }
        WriteAreas(areas);
    }

    /// <summary>
    /// The &lt;area&gt; tags of the overview map's image map: each map's area leads to the map.
    /// </summary>
    public static string ReadAllMapArea()
    {
        var html = new StringBuilder();
        foreach (var area in ReadAreas())
        {
            var rectangle = area.Value;
            html.Append("<area shape=\"rect\" coords=\"" + rectangle.Left + "," + rectangle.Top + "," + rectangle.Right + "," + rectangle.Bottom
                + "\" href=\"/Visi2/Panels/Computer/Map/ShowMap.aspx?Map=" + Visi2Helper.UrlEncode(area.Key)
                + "\" alt=\"" + HttpUtility.HtmlAttributeEncode(area.Key) + "\" />");
        }
        return html.ToString();
    }

    /// <summary>
    /// The mark of the map's image that EditMap renews (property MapGuid) whenever the image
    /// changes, so browsers reload it.
    /// </summary>
    public static string GetMapGuid(HouseBaseAccess map)
    {
        return map.ReadText("MapGuid", string.Empty);
    }

    private static Dictionary<string, Rectangle> ReadAreas()
    {
        var areas = new Dictionary<string, Rectangle>(StringComparer.CurrentCultureIgnoreCase);
        var lines = new HouseBaseAccess(OverviewPath).ReadText(AreasProperty, string.Empty)
            .Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries);
        foreach (var line in lines)
        {
            var split = line.Split(';');
            int x, y, width, height;
            if (split.Length == 5 && int.TryParse(split[1], out x) && int.TryParse(split[2], out y)
                && int.TryParse(split[3], out width) && int.TryParse(split[4], out height))
            {
                areas[split[0]] = new Rectangle(x, y, width, height);
            }
        }
        return areas;
    }

    private static void WriteAreas(Dictionary<string, Rectangle> areas)
    {
        var node = new HouseBaseAccess(OverviewPath);
        node.MakePath();
        node.WriteText(AreasProperty, string.Join("\r\n", areas.Select(area =>
            area.Key + ";" + area.Value.X + ";" + area.Value.Y + ";" + area.Value.Width + ";" + area.Value.Height)));
    }
}
