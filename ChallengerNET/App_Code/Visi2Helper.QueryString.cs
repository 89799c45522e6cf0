using System.Web;

/// <summary>
/// The helper members the message and memo pages call.
/// </summary>
public partial class Visi2Helper
{
    /// <summary>
    /// The URL with the query value set: replaced where the key is there, else added, e.g.
    /// ("/a.aspx?x=1&amp;selectedTab=0", "selectedTab", "2") gives "/a.aspx?x=1&amp;selectedTab=2".
    /// </summary>
    public static string ReplaceQueryStringValue(string url, string key, string value)
    {
        int question = url.IndexOf('?');
        string path = question < 0 ? url : url.Substring(0, question);
        var query = HttpUtility.ParseQueryString(question < 0 ? string.Empty : url.Substring(question + 1));
        query[key] = value;
        return path + "?" + query;
    }
}
