/*
 * Shows an iframe inside a sized div, configured through the properties and applied when the
 * control loads. Page_Load writes the iframe's source, scrolling and alt text, then UpdateIFrame
 * builds the styles. In programming mode the iframe is hidden and an inner element shows the URL
 * in white on black instead.
 */
using System;
using System.Web.UI.HtmlControls;

public partial class UserControls_Frame : System.Web.UI.UserControl
{
    int width = 100;
    int height = 50;
    bool scrollbars = false;
    string url = string.Empty;
    string description = string.Empty;
    bool programmingMode = false;

    protected void Page_Load(object sender, EventArgs e)
    {
        this.IFrame.Attributes["src"] = url;
        this.IFrame.Attributes["scrolling"] = scrollbars ? "yes" : "no";
        this.IFrame.Attributes["alt"] = description;

        // UpdateIFrame is public, so callers who change Width, Height or ProgrammingMode after
        // load can apply them again; src, scrolling and alt are written only here.
        UpdateIFrame();
    }

    public void UpdateIFrame()
    {
        // The style is reassigned before appending, so repeated calls don't pile up; width 100 and
        // height 50 give "overflow:hidden;color:white;width:100px;height:50px".
        this.DivIFrame.Attributes["style"] = "overflow:hidden;color:white";
        this.DivIFrame.Attributes["style"] += ";width:" + width + "px;height:" + height + "px";

        if (programmingMode) this.DivIFrame.Attributes["style"] += ";background-color:black";

        this.IFrame.Attributes["style"] = programmingMode ? "display:none" : "overflow:hidden";
        this.DivInnerInfo.Attributes["style"] = programmingMode ? "color:white" : "display:none";

        this.IFrame.Attributes["width"] = width + string.Empty;
        this.IFrame.Attributes["Height"] = height + string.Empty;
    }

    public int Width
    {
        get { return width; }
        set { width = value; }
    }

    public int Height
    {
        get { return height; }
        set { height = value; }
    }

    public bool Scrollbars
    {
        get { return scrollbars; }
        set { scrollbars = value; }
    }

    public string Url
    {
        get { return url; }
        set
        {
            url = value;
            // The URL text is written straight into the inner info element, which programming mode
            // shows in place of the iframe.
            this.DivInnerInfo.InnerText = this.url;
        }
    }

    public string Description
    {
        get { return description; }
        set { description = value; }
    }

    public bool ProgrammingMode
    {
        get { return this.programmingMode; }
        set { this.programmingMode = value; }
    }
}
