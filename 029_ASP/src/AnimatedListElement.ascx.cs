/*
 * Renders one selectable list entry: an optional icon above a text label, inside a panel whose CSS
 * class string holds its state. Page_Load picks the icon form from Symbol, fills the label and
 * adds suffixes to that class string. Selection shows only as an " ElementOn" or " ElementOff"
 * suffix.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;

public class UserControls_AnimatedListElement : System.Web.UI.UserControl
{
    protected System.Web.UI.HtmlControls.HtmlGenericControl imageDiv;
    protected System.Web.UI.WebControls.Image Image;
    protected System.Web.UI.WebControls.Label ElementLabel;
    protected System.Web.UI.WebControls.Panel ElementMainPanel;

    public string Text { get; set; }
    public string TextSize { get; set; }
    public string Symbol { get; set; }

    public bool Selected { get; set; }

    public bool IsSlim { get; set; }

    public void UpdateWithSelected()
    {
        // Both suffixes are removed before one is added, so exactly one remains; for example
        // "AnimatedListEntry_Element ElementOff" with Selected true becomes
        // "AnimatedListEntry_Element ElementOn".
        ElementMainPanel.CssClass = ElementMainPanel.CssClass.Replace(" ElementOn", "").Replace(" ElementOff", "")
            + (Selected ? " ElementOn" : " ElementOff");
    }
       

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!string.IsNullOrWhiteSpace(Symbol))
        {
            string symbol = Symbol.Replace("\"", "");
            // A "tmi-" symbol becomes a CSS class on the div; any other symbol is taken as a file
            // under HouseBasePath/Ressources/Icons, shown as a 40x40 thumbnail.
            if (symbol.StartsWith("tmi-"))
            {
                imageDiv.Visible = true;
                imageDiv.Attributes["class"] = "font-25 text-center " + symbol;
            }
            else
            {
                Image.Visible = true;
                Image.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + HttpUtility.UrlEncode(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Ressources", "Icons" , symbol)) + "&Width=40&Height=40";
            }
            ElementMainPanel.CssClass += " AnimatedListEntry_Element_WithImage";
        }

        ElementLabel.Text = Text;
        if (!String.IsNullOrWhiteSpace(TextSize))
        {
            ElementLabel.Attributes["style"] += "font-size:" + TextSize + "px;";
        }

        // Only the first load adds the state, so UpdateWithSelected must be called after changing
        // Selected on a postback.
        if (!IsPostBack)
        {
            ElementMainPanel.CssClass += Selected ? " ElementOn" : " ElementOff";
        }


        // The Contains check keeps " Slim" from being appended again on each postback.
        if (IsSlim && !ElementMainPanel.CssClass.Contains("Slim"))
            ElementMainPanel.CssClass += " Slim";

        ElementMainPanel.Attributes["value"] = this.ID;
    }
}
