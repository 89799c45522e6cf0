using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Web;

/// <summary>
/// ~/_Library/MkElement.aspx (markup in Site/): no code of it stands in the tree; written from its callers (083's
/// MessageEntry, 116's ConfigMeteo, 178's ConfigRowAddressControl, 180's EditMap and ShowMap), which all ask
/// Type=BoxBlur&amp;W=&amp;H=&amp;Color=&lt;hex&gt;&amp;Opal=&lt;percent&gt; for a background they repeat: a W x H PNG
/// tile of the colour at that opacity (Opal in percent, as the site's Opaque of its button images).
/// </summary>
public partial class _Library_MkElement : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        if (!string.Equals(Request.QueryString["Type"], "BoxBlur", StringComparison.OrdinalIgnoreCase))
        {
            Response.StatusCode = 404;
            Response.End();
            return;
        }
        int width = int.Parse(Request.QueryString["W"]);
        int height = int.Parse(Request.QueryString["H"]);
        int alpha = (int)Math.Round(int.Parse(Request.QueryString["Opal"]) / 100f * 255);
        Color color = Color.FromArgb(alpha, ColorTranslator.FromHtml("#" + Request.QueryString["Color"]));

        Response.ContentType = "image/png";
        Response.Cache.SetExpires(DateTime.Now.AddHours(24));
        Response.Cache.SetCacheability(HttpCacheability.Public);
        using (var bmp = new Bitmap(width, height))
        {
            using (Graphics g = Graphics.FromImage(bmp))
            {
                g.Clear(color);
            }
            var stream = new MemoryStream();
            bmp.Save(stream, ImageFormat.Png);
            stream.WriteTo(Response.OutputStream);
        }
    }
}
