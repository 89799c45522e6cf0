/*
 * A user control that shows an image button with a label and re-raises the image click as its own
 * Click event; its write-only settings are read only in Page_Load.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;


public partial class UserControls_Button : System.Web.UI.UserControl
{
    private string text;
    private int width;
    private int height;
    // Red, Green ...
    private string color;

    public event EventHandler Click;

    public string Text
    {
        set { text = value; }
    }

    public int Width
    {
        set { width = value; }
    }

    public int Height
    {
        set { height = value; }
    }

    public string Color
    {
        set { color = value; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Example: Color Red, Width 100 and Height 30 give ~/images/buttons/Button-Red-100-30.png.
        images.ImageUrl = this.ResolveUrl("~/images/buttons/Button-"+color+"-"+width+"-"+height+".png");
        lbl.Text = text;
    }

    protected void images_Click(object sender, ImageClickEventArgs e)
    {
        // With no subscribers a click does nothing.
        if (Click != null)
        {
            Click(this, e);
        }
    }
}
