/*
 * Shows a label as a single image whose URL asks ControlImageGenerator.aspx to draw it, passing
 * size, colour, opacity and text as query parameters. Page_Load builds the URL and sets the
 * tooltip, so properties set after Load take effect only through a call to UpdateImageUrl.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public class UserControls_Label : System.Web.UI.UserControl
{
    protected System.Web.UI.WebControls.Image Image;

    private int width = 100;
    private int height = 50;
    /// <summary>
    /// Colours are hex digits with no leading '#', because '#' inside a URL would start its
    /// fragment.
    /// </summary>
    private string color = "777777";
    private string opaque = "80";

    private string text = "";
    private string textColor = "EEEEEE";
    private string textSize = "16";
    private string textFont = "Arial";
    private string textAlignment = "0";
    
    /// <summary>
    /// Starts as null, so no tooltip shows until Tooltip is set.
    /// </summary>
    private string tooltip;      

    protected void Page_Load(object sender, EventArgs e)
    {
        UpdateImageUrl();
        Image.ToolTip = tooltip;
    }

    public void UpdateImageUrl()
    {
        Image.ImageUrl = GetImageUrl();
    }
    

    protected string GetImageUrl()
    {
        string type = "label";
        // With the defaults this gives
        // "/Visi2/UserControls/ControlImageGenerator.aspx?Type=label&W=100&H=50&Color=777777&Opaque=80".
        string urlResTmp = "/Visi2/UserControls/ControlImageGenerator.aspx?Type=" + type + "&W=" + Width + "&H=" + Height + "&Color=" + Color + "&Opaque=" + Opaque;
        // All text parameters are sent only when Text is non-empty, so TextSize, TextColor,
        // TextFont and TextAlignment have no effect on an empty label.
        if (!String.IsNullOrEmpty(Text))
        {
            urlResTmp += "&Text=" + Text + "&TextSize=" + TextSize + "&TextColor=" + TextColor + "&TextFont=" + TextFont + "&TextAlignment=" + TextAlignment;
        }
        // "&CPPS=0" is added only when CPPS.YesOrNoAdvanced returns false for the application.
        if(!CPPS.YesOrNoAdvanced(Application)) {
            urlResTmp += "&CPPS=0";    
        }

        return urlResTmp;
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

    public string Color
    {
        get { return color; }
        set { color = value; }
    }

    public string Opaque
    {
        get { return opaque; }
        set { opaque = value; }
    }

    public string Text
    {
        get { return text; }
        set { text = value; }
    }

    public string TextColor
    {
        get { return textColor; }
        set { textColor = value; }
    }

    public string TextSize
    {
        get { return textSize; }
        set { textSize = value; }
    }

    public string TextFont
    {
        get { return textFont; }
        set { textFont = value; }
    }

    public string Tooltip
    {
        get { return tooltip; }
        set { tooltip = value; }
    }


    public string TextAlignment
    {
        get { return textAlignment; }
        set { textAlignment = value; }
    }
}
