using System.IO;
using System.Web;

/// <summary>
/// The help pages of the script assistant's professional mode: one HTML page per function
/// category and language (e.g. dimmerfunctions_en), in the site's Help/ScriptRunner folder or,
/// failing that, in the data root's.
/// </summary>
public class ScriptRunnerHelpPageHelper
{
    private readonly HttpServerUtility _server;

    private readonly string _houseBasePath;

    public ScriptRunnerHelpPageHelper(HttpServerUtility server, string houseBasePath)
    {
        _server = server;
        _houseBasePath = houseBasePath;
    }

    /// <summary>
    /// The markup of the page, with bodyOnly what stands between its body tags; empty when the
    /// page is not there.
    /// </summary>
    public string GetFrameContent(string pageName, bool bodyOnly)
    {
        string file = _server.MapPath("~/Help/ScriptRunner/" + pageName + ".html");
        if (!File.Exists(file))
        {
            file = Path.Combine(_houseBasePath, "Help", "ScriptRunner", pageName + ".html");
        }
        if (!File.Exists(file))
        {
            return string.Empty;
        }
        string text = File.ReadAllText(file);
        int start = text.IndexOf("<body", System.StringComparison.OrdinalIgnoreCase);
        int end = text.LastIndexOf("</body>", System.StringComparison.OrdinalIgnoreCase);
        if (!bodyOnly || start < 0 || end < start)
        {
            return text;
        }
        start = text.IndexOf('>', start) + 1;
        return text.Substring(start, end - start);
    }
}
