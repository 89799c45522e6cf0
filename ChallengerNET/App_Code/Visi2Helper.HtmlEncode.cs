using System.Web;

public partial class Visi2Helper
{
    public static string HtmlEncode(string s)
    {
        return HttpUtility.HtmlEncode(s ?? string.Empty);
    }
}
