/*
 * Renders one CSV picker as a tile showing its display name, a fixed 100x100 CSV symbol and its
 * long description as tooltip. The config button opens the picker's configuration page, and the
 * image button raises EventPopUpRequested for the host page.
 */
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Statistics;
using Resources;

public partial class Panels_Computer_Assistants_Statistics_CSVControl : System.Web.UI.UserControl
{
    public HBCsvPicker Csv;

    public event EventHandler EventPopUpRequested;

    protected void Page_Load(object sender, System.EventArgs e)
    {
        LabelName.Text = this.Csv.DisplayName;

        this.Image.Height = 100;
        this.Image.Width = 100;

        Image.ImageUrl = "/Visi2/Theme/Symbols/CSV.png";

        this.MainDiv.ToolTip = this.Csv.LongDescription;
    }

    protected void ConfigButton_OnClick(object sender, EventArgs e)
    {
        // The entry name is URL-encoded so it stays a single query value.
        Response.Redirect("ConfigCSVPicker.aspx?csv=" + Visi2Helper.UrlEncode(Csv.EntryName));
    }

    protected void ImageButton_OnClick(object sender, EventArgs e)
    {
        if (EventPopUpRequested != null)
            EventPopUpRequested(this, e);
    }

}
