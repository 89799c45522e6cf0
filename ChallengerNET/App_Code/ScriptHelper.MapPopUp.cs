/// <summary>
/// The scripts the device pop-ups send.
/// </summary>
public static partial class ScriptHelper
{
    /// <summary>
    /// Resizes the map pop-up of the given kind (with script tags).
    /// </summary>
    public static string GetScriptResizeMapPopUp(string type, int height, int width)
    {
        return "<script type=\"text/javascript\">parent.resizeMainPopUp(" + width + ", " + height + ", null, null, true, '" + type + "');</script>";
    }

    /// <summary>
    /// Opens a page in the map pop-up (script without tags).
    /// </summary>
    public static string GetScriptOpenMapPopUp(string url)
    {
        return "parent.showPopup('" + url + "');";
    }
}

public static partial class ScriptHelper
{
    /// <summary>
    /// Shows a page in the parent frame (with script tags); the entry and the page to go back to
    /// travel as its Entry and BackAds query values. A relative address counts from the parent's
    /// page (the browser would take it from the pop-up's).
    /// </summary>
    public static string GetScriptNewParentPage(string url, string entryName, string backUrl)
    {
        string target = url + (url.Contains("?") ? "&" : "?") + "Entry=" + Visi2Helper.UrlEncode(entryName) + "&BackAds=" + Visi2Helper.UrlEncode(backUrl);
        return "<script type=\"text/javascript\">parent.location.href=new URL('" + target + "', parent.location.href).href;</script>";
    }
}
