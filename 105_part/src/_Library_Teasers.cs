/*
 * Renders a teaser image as PNG from a resource assembly. Page_Load stores the decoded Teaser
 * query value and sets a cacheable image/png response. MakePicture then loads the resource named
 * Visi2.Teasers. plus that value from images/teasers_de.dll and makes its background color
 * transparent. It returns the encoded bytes, and draws a notice image instead on any failure.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.IO;
using System.Drawing;
using System.Drawing.Imaging;
using System.Reflection;
using System.Runtime.CompilerServices;

/// <summary>
/// Zusammenfassende Beschreibung für Library_Teasers
/// </summary>
public class _Library_Teasers : Visi2PageBase
{
    string Teaser = string.Empty;

    protected new System.Web.Profile.DefaultProfile Profile
    {
        [MethodImpl(MethodImplOptions.NoInlining)]
        get { return (System.Web.Profile.DefaultProfile)this.Context.Profile; }
    }
    protected ASP.global_asax ApplicationInstance
    {
        [MethodImpl(MethodImplOptions.NoInlining)]
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    protected void Page_Load(object sender, EventArgs e)
    {
        // Stays empty when the query value is missing, and the resource lookup then fails.
        Teaser = "";
        if (!String.IsNullOrEmpty(Request.QueryString["Teaser"]))
        {
            Teaser = HttpUtility.UrlDecode(Request.QueryString["Teaser"]);
        }

        Response.ContentType = "image/png";
        Response.Cache.SetExpires(DateTime.Now.AddHours(24));
        Response.Cache.SetCacheability(HttpCacheability.Public);
        Response.Cache.SetValidUntilExpires(false);
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    protected MemoryStream MakePicture()
    {
        MemoryStream ms = new MemoryStream();
        Bitmap bmp = null;

        //Bilddatei in Bitmap konvertieren
        try
        {
            Assembly rscDLL = Assembly.LoadFrom(HttpContext.Current.Server.MapPath("images/teasers_de.dll"));
            // Returns null for an unknown or empty name, so the Bitmap constructor throws and the
            // fallback below is drawn.
            Stream imgSrc = rscDLL.GetManifestResourceStream("Visi2.Teasers." + Teaser);
            bmp = new Bitmap(imgSrc);
            // Every pixel matching the color at (1,1) becomes transparent. An image smaller than
            // 2x2 throws here and falls back as well.
            bmp.MakeTransparent(bmp.GetPixel(1, 1));
        }
        catch (Exception)
        {
            //Fehler ausgeben
            bmp = new Bitmap(500, 200);
            // On any failure a short generic notice is drawn onto a 500x200 image, so the response is
            // still a PNG.
            Graphics g = Graphics.FromImage(bmp);
            g.DrawString("Image not available", new Font("Arial", 7, FontStyle.Regular, GraphicsUnit.Point), new SolidBrush(Color.Black), 1, 1);
        }

        // PNG keeps the transparency set above.
        ImageFormat PicType = ImageFormat.Png;

        //Neues Bild erzeugen
        bmp.Save(ms, PicType);
        bmp.Dispose();
        return ms;
    }
}
