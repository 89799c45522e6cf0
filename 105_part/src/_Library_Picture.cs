/*
 * Streams an image file named by the Pic query value back as JPEG, GIF or PNG, optionally darkened
 * or marked. Page_Load decodes Pic and sets the content type from its extension, and MakePicture
 * reads both, so Page_Load must run first. MakePicture accepts only files that resolve inside
 * Visi2Helper.HouseBasePath. It returns the encoded bytes, or null when no such file exists or the
 * file cannot be loaded.
 */
using System;
using System.Web;
using System.Web.UI;
using System.IO;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Drawing2D;

/// <summary>
/// Zusammenfassende Beschreibung für Library_Picture
/// </summary>
public class _Library_Picture : Visi2PageBase
{
    string Pic = string.Empty;

    protected new System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)this.Context.Profile; }
    }
    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        Pic = HttpUtility.UrlDecode(Request.QueryString["Pic"]);
        // Only the ending is checked, and case is ignored. With no match the content type keeps
        // its default and MakePicture encodes JPEG.
        if (Pic.ToLower().EndsWith("jpg"))
        {
            Response.ContentType = "image/jpeg";
        }
        else if (Pic.ToLower().EndsWith("gif"))
        {
            Response.ContentType = "image/gif";
        }
        else if (Pic.ToLower().EndsWith("png"))
        {
            Response.ContentType = "image/png";
        }
        Response.Cache.SetExpires(DateTime.Now.AddHours(24));
        Response.Cache.SetCacheability(HttpCacheability.Public);
        Response.Cache.SetValidUntilExpires(false);
    }

    protected MemoryStream MakePicture()
    {
        MemoryStream ms = new MemoryStream();
        string file = Visi2Helper.HouseBasePath + Pic;
        // Tries Pic under the house base first, then as given; each candidate must exist and
        // resolve inside the base.
        if (!IsInsideHouseBase(file) || !System.IO.File.Exists(file))
        {
            file = Pic;
            if (!IsInsideHouseBase(file) || !System.IO.File.Exists(file))
            {
                return null;
            }
        }

        Bitmap bmp = null;
        try
        {
            using (Bitmap bmp_tmp = new Bitmap(file))
            {
                // Copying lets the file handle go when bmp_tmp is disposed. It also yields a
                // 32-bit image that can be drawn on, even when the source is an indexed GIF.
                bmp = new Bitmap(bmp_tmp);
            }
        }
        catch
        {
            return null;
        }

        //verdunkeln
        if (!String.IsNullOrEmpty(Request.QueryString["MkBlack"]))
        {
            Graphics g = Graphics.FromImage(bmp);
            // Overlay alpha is 230 by default, or else the Opacity percent scaled to 0-255. For
            // example, 50 gives round(127.5) = 128. Values outside 0-100 make FromArgb throw.
            int pkt = 230;
            int k;
            if (!String.IsNullOrEmpty(Request.QueryString["Opacity"]) && int.TryParse(Request.QueryString["Opacity"], out k))
            {
                pkt = (int)Math.Round((float)k / 100 * 255);
            }
            g.FillRectangle(new SolidBrush(Color.FromArgb(pkt, Color.Black)), new Rectangle(0, 0, bmp.Width, bmp.Height));
        }

        //mark link
        if (!String.IsNullOrEmpty(Request.QueryString["MarkLinks"]))
        {
            Graphics g = Graphics.FromImage(bmp);
            g.FillRectangle(new SolidBrush(Color.Red), new Rectangle(1, 1, 4, 4));
        }

        ImageFormat PicType = ImageFormat.Jpeg;
        if (Response.ContentType == "image/gif") PicType = ImageFormat.Gif;
        else if (Response.ContentType == "image/png") PicType = ImageFormat.Png;

        //Neues Bild erzeugen
        bmp.Save(ms, PicType);
        bmp.Dispose();
        return ms;

    }

    private static bool IsInsideHouseBase(string path)
    {
        try
        {
            string basePath = Path.GetFullPath(String.IsNullOrEmpty(Visi2Helper.HouseBasePath) ? "." : Visi2Helper.HouseBasePath);
            // The trailing separator stops a sibling such as C:\base2 from matching the base
            // C:\base. An empty base means the current directory.
            if (!basePath.EndsWith(Path.DirectorySeparatorChar.ToString()))
            {
                basePath += Path.DirectorySeparatorChar;
            }
            string fullPath = Path.GetFullPath(path);
            return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
        }
        catch
        {
            // Paths that GetFullPath rejects count as outside.
            return false;
        }
    }
}
