using System.Web.UI;

/// <summary>
/// Base of the site's pages.
/// </summary>
public partial class Visi2PageBase : Page
{
    /// <summary>
    /// Whether the site runs as a beta version, which shows features still in trial; this build
    /// is not one.
    /// </summary>
    public static bool IsBeta
    {
        get { return false; }
    }
}
