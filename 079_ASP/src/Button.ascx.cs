/*
 * A user control that puts a link button and an image button behind one Click event. Settings made
 * on the control are copied into those two inner controls. Symbol and SymbolSize are kept in
 * ViewState, so the image path can be rebuilt from both of them whichever one is set last.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Button : System.Web.UI.UserControl
{
    public event EventHandler Click;

    #region Properties

    public string Color
    {
        // A bare six-digit hex value gets a leading '#', so "FF0000" becomes "#FF0000". Named
        // colours or values that already carry '#' go to ColorTranslator unchanged.
        set { LinkButtonAction.ForeColor = ColorTranslator.FromHtml(value != null && System.Text.RegularExpressions.Regex.IsMatch(value, "^[0-9A-Fa-f]{6}$") ? "#" + value : value); }
    }

    public string Symbol
    {
        get { return ViewState["Symbol"] as string; }
        set
        {
            ViewState["Symbol"] = value;
            // The URL depends on both Symbol and SymbolSize, so setting either one rebuilds it.
            ImageButtonAction.ImageUrl = symbolUrl();
        }
    }

    public int SymbolSize
    {
        set
        {
            ViewState["SymbolSize"] = value;
            ImageButtonAction.ImageUrl = symbolUrl();
        }
    }

    public string Text
    {
        get { return LinkButtonAction.Text; }
        set { LinkButtonAction.Text = value; }
    }

    public string OnClientClick
    {
        set { LinkButtonAction.OnClientClick = value; ImageButtonAction.OnClientClick = value; }
    }

    public string Tooltip
    {
        set
        {
            // Removing the attribute before adding it lets a repeated set replace the title.
            LinkButtonAction.Attributes.Remove("title");
            LinkButtonAction.Attributes.Add("title", value);
            ImageButtonAction.AlternateText = value;
        }
    }

    public bool CausesValidation
    {
        set { LinkButtonAction.CausesValidation = value; }
    }

    #endregion

    #region Events

    protected void Page_Load(object sender, EventArgs e)
    {
    }
    #endregion

    #region Support

    private string symbolUrl()
    {
        // With Symbol "tmi-disc" and SymbolSize 32 this gives
        // "~/Symbols/Textmediaicons/tmi-disc32.png". With no size stored it gives "tmi-disc.png".
        return "~/Symbols/Textmediaicons/" + Symbol + (ViewState["SymbolSize"] != null ? ViewState["SymbolSize"].ToString() : "") + ".png";
    }

    protected void LinkButtonAction_OnClick(Object sender, EventArgs e)
    {
        // Both inner handlers pass ImageButtonAction as the sender.
        if (Click != null) Click(ImageButtonAction, new EventArgs());
    }

    protected void ImageButtonAction_OnClick(Object sender, EventArgs e)
    {
        if (Click != null) Click(ImageButtonAction, new EventArgs());
    }
    #endregion

}
