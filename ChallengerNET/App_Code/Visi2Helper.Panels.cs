using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;

/// <summary>
/// The members the panel and map pages use.
/// </summary>
public partial class Visi2Helper
{
    /// <summary>
    /// The part of a text with language tags ([!DE]…[!EN]…) in the current language.
    /// </summary>
    public string GetLocalizedText(string text)
    {
        return HouseBaseData.HBNode.GetLocalizedText(text);
    }

    /// <summary>
    /// The text's line breaks (&lt;br&gt; tags and new lines) as "|".
    /// </summary>
    public static string ConvertLineBreaksToReplaceChar(string text)
    {
        if (string.IsNullOrEmpty(text))
        {
            return text;
        }
        return System.Text.RegularExpressions.Regex.Replace(text, "<br/?>|\r\n|\n|\r", "|", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
    }

    /// <summary>
    /// A page opened on its own, with or without the background (no colour given).
    /// </summary>
    public void InitBackgroundIfStandalone(HttpRequest request, Page page, HttpServerUtility server, HtmlGenericControl body, HtmlGenericControl div, bool useBackground = false)
    {
        InitBackgroundIfStandalone(request, page, server, body, div, useBackground, null, null);
    }
}
