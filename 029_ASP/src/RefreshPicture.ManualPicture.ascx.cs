/*
 * Shows a picture inside a scrollable div and writes a script that loads it once or reloads it on
 * a timer. Page_Load picks the source: the manual picture while its date lies in the future, the
 * normal source if its file was written within the last three days, otherwise the alternative, and
 * the latter two cases never repeat. FrameworkInitialize builds the controls, Page_Load sizes
 * them, Page_PreRender may copy the height, and Render writes the div followed by the script.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.IO;
using HouseBaseData;

public partial class UserControls_RefreshPicture : System.Web.UI.UserControl
{
    protected HtmlGenericControl DivRefreshPicture;
    protected HtmlImage RefreshPicture;

    protected void Page_Load(object sender, EventArgs e)
    {
        FullSource = Source.ToLower().StartsWith("https://") || Source.ToLower().StartsWith("http://") ? Source : HttpContext.Current.Request.Url.GetLeftPart(UriPartial.Authority) + Source;

        if (DateOfManualImage > DateTime.Now)
        {
            RefreshSpeedInMillis = -1;
            FullSource = FullSourceManualPicture;
        }
        else if (File.Exists(HttpContext.Current.Server.MapPath(SourceFile)) && File.GetLastWriteTime(HttpContext.Current.Server.MapPath(SourceFile)) > DateTime.Now.AddDays(-3))
        {
            // Aligns the next reload to the next full minute: at 12:00:45.300 the delay is 60000 -
            // 45000 - 300 = 14700 ms, and values of 1 or less stay unchanged.
            if (RefreshSpeedInMillis > 1)
                RefreshSpeedInMillis = 60000 - DateTime.Now.Second * 1000 - DateTime.Now.Millisecond;
        }
        else
        {
            RefreshSpeedInMillis = -1;
            FullSource = FullSourceAlternative;
        }



        CommonMethods.CorrectImageSize(new CommonMethods.ImageCorrector(null, null, null, null, DivRefreshPicture, RefreshPicture, null, null, Width, Height));
        int scrollWidth = 17;
        // Takes 17 px off for the scrollbar of the overflow:auto div, e.g. Width 300, Height 400
        // and an image 300 wide gives 283.
        RefreshPicture.Width = Width - (Height > Width && RefreshPicture.Width == Width ? scrollWidth : 0);
        RefreshPicture.Height = Height - (Width > Height && RefreshPicture.Height < Height ? scrollWidth : 0);
        RefreshPicture.Style.Add(HtmlTextWriterStyle.VerticalAlign, "middle");
        RefreshPicture.Style.Add(HtmlTextWriterStyle.Margin, "0 auto 0 auto");
        if (Width > 30)
            RefreshPicture.Attributes.Add("OnClick", "Zoom" + RefreshPicture.ClientID + "()");
        DivRefreshPicture.Attributes["style"] = "overflow: auto; text-align:center; width: " + Width + "px; height: " + Height + "px; ";
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        int compatibilityModeRender = Convert.ToInt32(CommonMethods.GetSessionParameter("CompatibilityModeRender", 0));
        if (compatibilityModeRender == 1)
        {
            // Copies the number after "height:" into a height attribute, so "height: 400px; "
            // becomes " 400 ".
            DivRefreshPicture.Attributes["height"] = DivRefreshPicture.Attributes["style"].Substring(DivRefreshPicture.Attributes["style"].IndexOf("height:") + 7).Replace("px;", ""); ;
        }
    }


    public decimal? MaxHeight { get { return (decimal?)ViewState["MaxHeight"]; } set { ViewState["MaxHeight"] = value; } }

    protected override void FrameworkInitialize()
    {
        base.FrameworkInitialize();

        // The 640 by 460 defaults are replaced in Page_Load.
        RefreshPicture = new HtmlImage();
        RefreshPicture.ID = "RefreshPicture";
        RefreshPicture.Alt = "";
        RefreshPicture.Src = "";
        RefreshPicture.Width = 640;
        RefreshPicture.Height = 460;
        RefreshPicture.Border = 0;

        DivRefreshPicture = new HtmlGenericControl("div");
        DivRefreshPicture.ID = "DivRefreshPicture";
        DivRefreshPicture.Controls.Add(new LiteralControl("\r\n    "));
        DivRefreshPicture.Controls.Add(RefreshPicture);
        DivRefreshPicture.Controls.Add(new LiteralControl("\r\n"));

        Controls.Add(DivRefreshPicture);
    }

    protected override void Render(HtmlTextWriter writer)
    {
        DivRefreshPicture.RenderControl(writer);
        string pictureId = RefreshPicture.ClientID;
        // Appending the current time makes each URL unique, so the browser fetches the picture
        // afresh instead of from its cache.
        writer.Write("\r\n<script type=\"text/javascript\">\r\n    function UpdatePicture" + pictureId + "() {\r\n        document.getElementById('" + pictureId + "').src = '" + FullSource + "' + new Date().getTime();\r\n        ");
        // Only a positive delay schedules another reload, and -1 loads the picture just once.
        if (RefreshSpeedInMillis > 0)
            writer.Write(" window.setTimeout(\"UpdatePicture" + pictureId + "();\", " + RefreshSpeedInMillis + "); ");
        writer.Write("\r\n    }\r\n    UpdatePicture" + pictureId + "();\r\n</script>");
    }
}
