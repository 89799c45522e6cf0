using System.Web;

public partial class Visi2Helper
{
    /// <summary>
    /// Makes the named terminal this browser's terminal (kept in the cookie that Panel reads).
    /// </summary>
    public void SetActualPanel(HttpResponse response, string panel)
    {
        WriteCookie(response, PANEL_COOKIE, panel);
    }
}
