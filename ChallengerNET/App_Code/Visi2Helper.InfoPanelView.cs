/// <summary>
/// Visi2Helper members of the info-panel view (ShowInfoPanel).
/// </summary>
public partial class Visi2Helper
{
    /// <summary>
    /// The address a data-root file's path is appended to, to show the file in the browser: the site's file page.
    /// </summary>
    public static string HausebasePathForBrowserClient
    {
        get { return GetImageUrl(string.Empty); }
    }
}
