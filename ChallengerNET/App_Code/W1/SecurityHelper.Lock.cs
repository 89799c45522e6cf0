using System.Web;

public static partial class SecurityHelper
{
    /// <summary>
    /// The screen lock of this browser session: set by the lock page, cleared by the password
    /// pop-up, asked for by the pages' polling (AjaxUpdate.IsVisiLocked).
    /// </summary>
    public static bool IsVisiLocked
    {
        get
        {
            HttpContext context = HttpContext.Current;
            return context != null && context.Session != null && true.Equals(context.Session["IsVisiLocked"]);
        }
        set { HttpContext.Current.Session["IsVisiLocked"] = value; }
    }
}
