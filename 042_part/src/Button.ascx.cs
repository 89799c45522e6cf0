/*
 * A styled button control that keeps its text, CSS class, background image and pixel size on its
 * Literal and div elements instead of in fields. The getters parse these values back out of the
 * style strings.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

using InterfacesAndClasses;

public partial class UserControls_Button : System.Web.UI.UserControl
{

    #region -------------------------------------------------------- public events

    public event EventHandler Click;

    #endregion

    #region -------------------------------------------------------- public properties

    public new String Text
    {
        get { return Literal1.Text; }
        set { Literal1.Text = value; }
    }

    public new String CssClass
    {
        get { return DivButton.Attributes["class"]; }
        set { DivButton.Attributes["class"] = value; }
    }

    public String Color
    {
        get { return CssClass; }
        // Prefixes the class list, so a Color of "red" gives "NoPointerEvents button__red", and
        // the getter returns that whole string.
        set { CssClass = "NoPointerEvents button__"+ value; }
    }

    public String ImageUrl
    {
        get
        {
            // Strips the url wrapper from the whole style string, so "background: url(a.png);"
            // reads back as "a.png".
            return StyleBar.Style.Value.Replace("background: url(", "").Replace(");", "");
        }

        set
        {
            var newImageUrl = "background: url(" + value + ");";

            // There are three cases: an empty style gets the declaration, an existing url is
            // swapped by replacing the old path text with the new one, and any other style gets
            // the declaration appended.
            if (StyleBar.Style.Value == "")
            {
                StyleBar.Style.Value = newImageUrl;
            } else if (StyleBar.Style.Value.Contains("background: url(")) {
                StyleBar.Style.Value = StyleBar.Style.Value.Replace(ImageUrl, value);
            } else {
                StyleBar.Style.Value = StyleBar.Style.Value + newImageUrl;
            }
        }
    }

    public int Height 
    {
        // A height of 40 is stored as "40px". The getter removes "px" and spaces and parses with
        // Convert.ToInt16, so a height must be set before it is read.
        set { StyleBar.Style.Add("height", value.ToString() + "px"); }
        get { return Convert.ToInt16(StyleBar.Style["height"].ToString().Replace("px", "").Replace(" ", "")); }
    }

    public int Width
    {
        set { StyleBar.Style.Add("width", value.ToString() + "px"); } 
        get { return Convert.ToInt16(StyleBar.Style["width"].ToString().Replace("px", "").Replace(" ", "")); }
    }

    /// <summary>
    /// Write-only; the flag goes into ViewState under BACKBONE_SERVICE.
    /// </summary>
    public Boolean BackboneService { set { ViewState["BACKBONE_SERVICE"] = value; } }

    #endregion

    #region -------------------------------------------------------- protected events

    protected override void OnLoad(EventArgs e)
    {
        base.OnLoad(e);
    }

    #endregion
}
