using System;
using System.IO;
using System.Web;

public partial class Visi2Helper
{
    /// <summary>
    /// Removes the cookie from the browser (it is sent back expired).
    /// </summary>
    public static void RemoveCookie(HttpRequest request, HttpResponse response, string name)
    {
        if (request.Cookies[name] != null)
        {
            HttpCookie cookie = new HttpCookie(name);
            cookie.Expires = DateTime.Now.AddDays(-1);
            response.Cookies.Set(cookie);
        }
    }

    /// <summary>
    /// A new empty folder under the system's temporary folder; the caller deletes it.
    /// </summary>
    public static string GetTemporaryDirectory()
    {
        string tempDirectory = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        HouseBaseData.IOAccess.DirectoryCreate(tempDirectory);
        return tempDirectory;
    }
}
