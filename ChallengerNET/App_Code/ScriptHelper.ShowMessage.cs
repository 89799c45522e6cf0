/// <summary>
/// The scripts the panel page sends.
/// </summary>
public static partial class ScriptHelper
{
    /// <summary>
    /// The given script inside script tags.
    /// </summary>
    public static string GetScript(string script)
    {
        return "<script type=\"text/javascript\">" + script + "</script>";
    }

    /// <summary>
    /// Shows the message to the user (with script tags); its line breaks ("&lt;br/&gt;") as new lines.
    /// </summary>
    public static string GetScriptShowMessage(string message)
    {
        string text = System.Text.RegularExpressions.Regex.Replace(message ?? string.Empty, "<br\\s*/?>", "\n", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
        return GetScript("alert('" + System.Web.HttpUtility.JavaScriptStringEncode(text) + "');");
    }
}
