public static partial class ScriptHelper
{
    /// <summary>
    /// The script as a script block, for RegisterStartupScript without its own script tags.
    /// </summary>
    public static string GetScript(string script)
    {
        return "<script type=\"text/javascript\">" + script + "</script>";
    }
}
