/// <summary>
/// The client scripts the site's pages send to the browser.
/// </summary>
public static partial class ScriptHelper
{
    /// <summary>
    /// Closes the pop-up a map or the main page opened (the page runs in its frame).
    /// </summary>
    public static string GetScriptCloseMapPopUp()
    {
        return "<script type=\"text/javascript\">parent.hidePopup();</script>";
    }

    /// <summary>
    /// A catalogue function's caption as a button or tooltip shows it: the caption's line breaks
    /// ("&lt;Br&gt;") as blanks.
    /// </summary>
    public static string CreateButtonCaption(string caption)
    {
        return System.Text.RegularExpressions.Regex.Replace(caption ?? string.Empty, "<br\\s*/?>", " ", System.Text.RegularExpressions.RegexOptions.IgnoreCase).Trim();
    }
}
