/*
 * Serves page-script calls that refresh map element icons and run single-click actions, each
 * naming an element by an "id|action|path" string whose decoded path is appended to the house base
 * path. Both entry points reject paths that resolve outside that base before building a
 * HouseBaseAccess; SetViewArea keeps the client's view size in session state.
 */
using System;
using System.IO;
using System.Web;
using System.Web.Services;
using InterfacesAndClasses;

public partial class Panels_Computer_Map_AjaxUpdate : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    [WebMethod]
    public static string UpdateElements(string infos)
    {
        string result = string.Empty;
        // Each ';'-separated piece goes through UpdateElement, and the results are rejoined with
        // ';' in the same order.
        foreach (string info in infos.Split(';'))
        {
            result += UpdateElement(info) + ";";
        }
        // TrimEnd drops every trailing ';', so empty results at the end of the list leave no slot.
        return result.TrimEnd(';');
    }

    [WebMethod]
    public static string UpdateElement(string info)
    {
        string[] parts = info.Split('|');
        // Input without exactly three fields yields an empty string; the middle field is not used
        // here.
        if (parts.Length != 3)
        {
            return string.Empty;
        }

        string path = Visi2Helper.HouseBasePath + Visi2Helper.UrlDecode(parts[2]);
        if (!IsInsideHouseBase(path))
        {
            return string.Empty;
        }
        HouseBaseAccess element = new HouseBaseAccess(path);
        string url = SmartIconHelper.CreateUrl(element, HttpContext.Current.Application);
        // Echoes the caller's id so the page can match the new icon URL to its element.
        return parts[0] + "|" + url;
    }

    [WebMethod]
    public static string SingleClickElement(string info)
    {
        string[] parts = info.Split('|');
        if (parts.Length != 3)
        {
            return string.Empty;
        }

        string id = parts[0];
        string action = parts[1];
        string path = Visi2Helper.HouseBasePath + Visi2Helper.UrlDecode(parts[2]);
        if (!IsInsideHouseBase(path))
        {
            return string.Empty;
        }
        HouseBaseAccess element = new HouseBaseAccess(path);
        Visi2Helper.RunSingleClickAction(element, action);
        return id;
    }

    /// <summary>
    /// Resolves both paths to absolute form and adds a trailing separator, so a sibling such as
    /// "House2" does not count as inside base "House"; the comparison ignores case.
    /// </summary>
    private static bool IsInsideHouseBase(string path)
    {
        string basePath = Visi2Helper.HouseBasePath;
        string separator = Path.DirectorySeparatorChar.ToString();
        string fullBase = Path.GetFullPath(string.IsNullOrEmpty(basePath) ? "." : basePath);
        string fullPath = Path.GetFullPath(string.IsNullOrEmpty(path) ? "." : path);
        if (!fullBase.EndsWith(separator))
        {
            fullBase += separator;
        }
        if (!fullPath.EndsWith(separator))
        {
            fullPath += separator;
        }
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    [WebMethod]
    public static void SetViewArea(string size)
    {
        // Expects "width;height"; any other field count leaves the session unchanged.
        string[] parts = size.Split(';');
        if (parts.Length != 2)
        {
            return;
        }

        int width = int.Parse(parts[0]);
        int height = int.Parse(parts[1]);
        HttpContext.Current.Session["<view-width-key>"] = width;
        HttpContext.Current.Session["<view-height-key>"] = height;
    }
}
