/*
 * Serves a picture from the house base, re-encoded by its extension and cacheable publicly for 24
 * hours. Page_Load sets the content type and cache headers, then MkPic resolves and loads the file
 * and applies the optional Theme darkening and ShowDot mark. MkPic returns the encoded bytes, or
 * null when the file is missing, outside the house base or not readable as an image; null leaves
 * the body empty.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Drawing;
using System.IO;
using System.Drawing.Drawing2D;
using HouseBaseData.Log;

public partial class _Library_Picture : System.Web.UI.Page
{
    // Variables
    private string _filename = String.Empty;

    protected void Page_Load(object sender, EventArgs e)
    {
        // Get filename
        _filename = HttpUtility.UrlDecode(Request.QueryString["File"]);

        // Set type
        if (_filename.ToLower().EndsWith("jpg"))
            Response.ContentType = "image/jpeg";
        else if (_filename.ToLower().EndsWith("gif"))
            Response.ContentType = "image/gif";
        else if (_filename.ToLower().EndsWith("png"))
            Response.ContentType = "image/png";

        // Set Cache
        Response.Cache.SetExpires(DateTime.Now.AddHours(24));
        // Public lets browsers and proxies keep the picture until the 24-hour expiry set above.
        Response.Cache.SetCacheability(HttpCacheability.Public);
        Response.Cache.SetValidUntilExpires(false);

        // Write the picture (MkPic gives null where there is none)
        var stream = MkPic();
        if (stream != null)
            stream.WriteTo(Response.OutputStream);
    }

    /// <summary>
    /// Makes the desired image, optional modified. 
    /// Possible paramters are 'ShowDot' and 'Theme'.
    /// </summary>
    protected MemoryStream MkPic()
    {
        // Start time
        var startTime = DateTime.Now;

        // Stream
        var stream = new MemoryStream();

        // Filename
        string filenameWithPath = Visi2Helper.HouseBasePath + _filename;
        // The name is tried first appended to the house base path, then as given. Either way the
        // path must then lie within the house base.
        if (!File.Exists(filenameWithPath))
        {
            filenameWithPath = _filename;
            if (!File.Exists(filenameWithPath))
                return null;
        }
        if (!Visi2Helper.IsPathWithinHouseBasePath(filenameWithPath))
            return null;

        // Create bitmap
        System.Drawing.Bitmap oBitmap = null;
        Graphics graph = null;

        try
        { 
            // settings (read through a stream: Mono maps a path's backslashes for File, not for the image library)
            using (var file = File.OpenRead(filenameWithPath))
            using (var bmp = new Bitmap(file))
            {
                // The pixels are copied so the file stream can be closed; the copy stays usable
                // after both are disposed.
                oBitmap = new Bitmap(bmp);
            }
        }
        catch
        {
            return null;
        }

        // Darken image for menu background
        if (!string.IsNullOrEmpty(Request.QueryString["Theme"]))
        {
            graph = Graphics.FromImage(oBitmap);
            // 230 is the alpha of the black overlay when Darken is absent or not a number. Darken
            // is a percentage: 50 gives round(0.5 * 255) = 128 and 100 gives 255.
            var darken = 230;
            if (!string.IsNullOrEmpty(Request.QueryString["Darken"]))
            {
                int percentage;
                if (int.TryParse(Request.QueryString["Darken"], out percentage))
                {
                    darken = (int)Math.Round(percentage / 100f * 255f);
                }
            }
            var brush = new SolidBrush(Color.FromArgb(darken, Color.Black));
            graph.FillRectangle(brush, new Rectangle(0, 0, oBitmap.Width, oBitmap.Height));
        }

        // Mark picture
        if (!string.IsNullOrEmpty(Request.QueryString["ShowDot"]))
        {
            // A 4x4 red square at (1,1) is drawn after any darkening, so it stays at full
            // strength.
            graph = Graphics.FromImage(oBitmap);
            var redBrush = new SolidBrush(Color.Red);
            graph.FillRectangle(redBrush, new Rectangle(1, 1, 4, 4));
        }

        // write bitmap to stream
        var loFormat = System.Drawing.Imaging.ImageFormat.Jpeg;
        // The format comes from the content type set in Page_Load, so extensions other than gif
        // and png are encoded as JPEG.
        if (Response.ContentType == "image/gif")
            loFormat = System.Drawing.Imaging.ImageFormat.Gif;
        else if (Response.ContentType == "image/png")
            loFormat = System.Drawing.Imaging.ImageFormat.Png;

        // The stream's position is left at the end; MemoryStream.WriteTo writes the whole buffer
        // regardless of position.
        oBitmap.Save(stream, loFormat);

        // clean up
        oBitmap.Dispose();

        // Log exec time
        DebugLogger.LogVisi("[Picture.aspx] Image " + _filename + " processed in " + DateTime.Now.Subtract(startTime).TotalMilliseconds.ToString("0") + "ms", null);

        // Return the stream
        return stream;
    }
}
