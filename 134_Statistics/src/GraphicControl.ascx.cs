/*
 * Renders one graphic as a tile. If the rendered OutPic image exists under the graphic's
 * HouseBasePath, the tile shows a 120x100 thumbnail of it; otherwise it shows a generated 100x100
 * chart symbol. The config button opens the graphic's configuration page with a return target, and
 * the image button raises EventPopUpRequested for the host.
 */
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Web.UI.WebControls;
using HouseBaseData;
using Resources;
using HouseBaseData.Controls.Statistics;

/// <summary>
/// Summary description for GraphicControl
/// </summary>
public partial class Panels_Computer_Assistants_Statistics_GraphicControl : System.Web.UI.UserControl
{
    public HBGraphics Graphic;


    public event EventHandler EventPopUpRequested;

    protected void Page_Load(object sender, EventArgs e)
    {
        LabelName.Text = this.Graphic.DisplayName;

        // Any non-empty extension other than .png, in any case, becomes .jpg. For example, "a.bmp"
        // looks for OutPic.jpg, "a.PNG" for OutPic.PNG, and no extension looks for plain OutPic.
        var extJpg = Path.GetExtension(Graphic.Filename);
        if ((!string.IsNullOrWhiteSpace(extJpg)) &&
            (!extJpg.Equals(".png", StringComparison.CurrentCultureIgnoreCase)))
            extJpg = ".jpg";

        if (File.Exists(Path.Combine(Graphic.HouseBasePath, "OutPic" + extJpg)))
        {
            Image.Width = 120;
            Image.Height = 100;

            Image.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" +
                                    Path.Combine(Graphic.HouseBasePath, "OutPic" + extJpg) +
                                    "&Width=120&Height=100";
        }
        else
        {
            Image.Width = 100;
            Image.Height = 100;
            Image.ImageUrl =
                "/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=100&H=100&Opaque=0&color=000000&Symbol=tmi-chart-1&SymbolOpaque=100&TextColor=ffffff&SymbolSize=80";

        }
    }

    protected void ConfigButton_OnClick(object sender, EventArgs e)
    {
        Response.Redirect("ConfigGraphics.aspx?graphic=" + Graphic.EntryName + "&BackAds=Statistics.aspx");
    }

    protected void ImageButton_OnClick(object sender, EventArgs e)
    {
        if (EventPopUpRequested != null)
            EventPopUpRequested(this, e);
    }

}
