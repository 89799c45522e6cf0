using System;
using System.Text;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;

/// <summary>
/// The helper members the security and alarm zone pages call.
/// </summary>
public partial class Visi2Helper
{
    /// <summary>
    /// The text a caller passed Base64-encoded (UTF-8), e.g. the lock page's referer; text that
    /// is no Base64 gives an empty string.
    /// </summary>
    public static string Base64Decode(string value)
    {
        try
        {
            return Encoding.UTF8.GetString(Convert.FromBase64String(value));
        }
        catch (FormatException)
        {
            return string.Empty;
        }
    }

    /// <summary>
    /// A page opened on its own (not in the main frame, query Standalone not "false") gets the
    /// background colour, at the opacity in percent, behind its content.
    /// </summary>
    public void InitBackgroundIfStandalone(HttpRequest request, Page page, HttpServerUtility server, HtmlGenericControl body, HtmlGenericControl div, bool useBackground, string color, string opacity)
    {
        if (!useBackground || string.Equals(request.QueryString["Standalone"], "false", StringComparison.OrdinalIgnoreCase))
        {
            return;
        }
        body.Style["background-color"] = "#" + color;
        div.Style["opacity"] = (int.Parse(opacity) / 100.0).ToString(System.Globalization.CultureInfo.InvariantCulture);
    }
}
