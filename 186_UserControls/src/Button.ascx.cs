/*
 * Combines a server-side button and a label into one reusable control. On load, the label shows
 * the Symbol text in a fixed font and white colour, and the button gets a dark background. A
 * server click is raised again as the control's own Click event, so hosting pages can subscribe to
 * it.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class UserControls_Button : System.Web.UI.UserControl
{
    public event System.EventHandler Click;
    public string Color { get; set; }
    public string OnClick { get; set; }
    public string Symbol { get; set; }
    public string SymbolColor { get; set; }
    public int SymbolSize { get; set; }
    public string Tooltip { get; set; }
    public string Class { get; set; }

    protected void Page_Init(object sender, EventArgs e)
    {
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        LabelAnzeige.Font.Name = "esi 2021";
        LabelAnzeige.Font.Size = FontUnit.Point(18);
        LabelAnzeige.ForeColor = System.Drawing.Color.FromArgb(255, 255, 255);
        LabelAnzeige.Text = Symbol;
        ButtonClick.BackColor = System.Drawing.Color.FromArgb(16, 16, 16);
    }

    protected void ButtonClick_Click(object sender, EventArgs e)
    {
        // The event is raised only when a handler is attached, which avoids a null reference. The
        // sender passed on is the inner button, not this control.
        if (Click != null)
        {
            Click(sender, e);
        }
    }

    protected void ButtonClick_Init(object sender, EventArgs e)
    {
        // This is set during the button's own init, so the OnClick script is attached to the
        // button before it renders.
        this.ButtonClick.OnClientClick = OnClick;
    }
}
