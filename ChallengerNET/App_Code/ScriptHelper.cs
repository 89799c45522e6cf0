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
}
