using System;
using System.IO;

namespace ASP
{
    public partial class global_asax
    {
        /// <summary>
        /// The site was written for a host whose paths ignore case: its pages name one another in
        /// other cases than the files have (dashboard.aspx for Dashboard.aspx, SunSwitchConfig.aspx
        /// for SunswitchConfig.aspx). A request whose path names no file is sent on to the file whose
        /// path differs from it only in case, where there is one. (MONO_IOMAP, which once did so for
        /// every file access, maps only backslashes in Mono 6.) Called at the start of each request.
        /// </summary>
        private void RewriteToPathInAnyCase()
        {
            string physical = Request.PhysicalPath;
            if (File.Exists(physical) || Directory.Exists(physical))
            {
                return;
            }
            string application = Request.ApplicationPath.TrimEnd('/');
            string filePath = Request.FilePath;
            if (!filePath.StartsWith(application + "/", StringComparison.OrdinalIgnoreCase))
            {
                return;
            }
            string folder = Request.PhysicalApplicationPath;
            string found = application;
            foreach (string name in filePath.Substring(application.Length + 1).Split('/'))
            {
                string match = null;
                if (Directory.Exists(folder))
                {
                    foreach (string entry in Directory.GetFileSystemEntries(folder))
                    {
                        if (string.Equals(Path.GetFileName(entry), name, StringComparison.OrdinalIgnoreCase))
                        {
                            match = entry;
                            break;
                        }
                    }
                }
                if (match == null)
                {
                    return;
                }
                folder = match;
                found += "/" + Path.GetFileName(match);
            }
            string query = Request.RawUrl.IndexOf('?') < 0 ? string.Empty : Request.RawUrl.Substring(Request.RawUrl.IndexOf('?') + 1);
            // The client path follows, so that the page's form posts back to its own name.
            Context.RewritePath(found, Request.PathInfo, query, true);
        }
    }
}
