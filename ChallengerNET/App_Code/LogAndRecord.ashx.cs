using System;
using System.IO;
using System.Linq;
using System.Web;
using HouseBaseData.Controls;

/// <summary>
/// ~/_Library/LogAndRecord.ashx (markup in Site/): no code of it stands in the tree; written from its callers. The
/// recording pop-up (131's PopUpRecord) plays a recording from ?Fullpath=&lt;file&gt;&amp;ContentType=&lt;type&gt; and
/// downloads it from ?LogInstance=&lt;instance&gt;&amp;File=&lt;file&gt;, as a message (083's MessageEntry) links its
/// attachment. The file is one in the data folder of a log-and-record instance (Controls/LogAndRecord), its name
/// taken in any case (the pop-up names a recording's extension as Records lists it, "Mp4"); any other answers 404.
/// </summary>
public class LogAndRecord : IHttpHandler
{
    public bool IsReusable
    {
        get { return false; }
    }

    public void ProcessRequest(HttpContext context)
    {
        HttpRequest request = context.Request;
        string file = request.QueryString["Fullpath"];
        bool download = string.IsNullOrEmpty(file);
        if (download)
        {
            file = HBLogAndRecord.FindAll().Where(instance => instance.EntryName == request.QueryString["LogInstance"])
                .Select(instance => Path.Combine(instance.DataPath, Path.GetFileName(request.QueryString["File"] ?? string.Empty))).FirstOrDefault();
        }
        file = FindRecord(file);
        if (file == null)
        {
            context.Response.StatusCode = 404;
            return;
        }

        context.Response.ContentType = request.QueryString["ContentType"] ?? "application/octet-stream";
        if (download)
        {
            context.Response.AddHeader("Content-Disposition", "attachment; filename=\"" + Path.GetFileName(file) + "\"");
        }
        context.Response.TransmitFile(file);
    }

    /// <summary>
    /// The file of that name (in any case) in the data folder of a log-and-record instance, or null.
    /// </summary>
    private static string FindRecord(string file)
    {
        if (string.IsNullOrEmpty(file))
            return null;
        string folder = Path.GetDirectoryName(Path.GetFullPath(file));
        foreach (HBLogAndRecord instance in HBLogAndRecord.FindAll())
        {
            string data = Path.GetFullPath(instance.DataPath).TrimEnd(Path.DirectorySeparatorChar);
            if (string.Equals(data, folder, StringComparison.OrdinalIgnoreCase) && Directory.Exists(data))
            {
                return Directory.GetFiles(data).FirstOrDefault(f => string.Equals(Path.GetFileName(f), Path.GetFileName(file), StringComparison.OrdinalIgnoreCase));
            }
        }
        return null;
    }
}
