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
    /// The page is written without indenting: Mono's writer puts its indent inside a multi-line text box, so a
    /// browser would post an empty program or text back as a tab.
    /// </summary>
    protected override HtmlTextWriter CreateHtmlTextWriter(TextWriter tw)
    {
        return new HtmlTextWriter(tw, string.Empty);
    }
}
