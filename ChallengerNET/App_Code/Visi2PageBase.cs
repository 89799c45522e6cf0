using System.IO;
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

    /// <summary>
    /// The address a pop-up was first opened from, where its links lead back (BackAds). Kept in the
    /// view state, so each visitor's page keeps its own across postbacks; marked to be saved, so it
    /// may be set as early as Page_Init.
    /// </summary>
    protected string Referer
    {
        get { return ViewState["referer"] as string ?? string.Empty; }
        set { ViewState["referer"] = value; ViewState.SetItemDirty("referer", true); }
    }

    /// <summary>
    /// The page is written without indenting: Mono's writer puts its indent inside a multi-line text box, so a
    /// browser would post an empty program or text back as a tab.
    /// </summary>
    protected override HtmlTextWriter CreateHtmlTextWriter(TextWriter tw)
    {
        return new HtmlTextWriter(tw, string.Empty);
    }
}
