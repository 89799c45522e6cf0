using System;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using Resources;
using HouseBaseData;

/// <summary>
/// This class represents an altaVio button as a asp.net user control
/// </summary>
public partial class Panels_Computer_Assistants_IdentityManagement_RoundButtonControl : System.Web.UI.UserControl
{
    protected HiddenField Selected;
    protected UserControls_Button altaVioButton;
    protected Panel RoundPanel;

    /// <summary>
    /// Typed shortcut over the request's profile; it throws if the profile is not a DefaultProfile.
    /// </summary>
    protected DefaultProfile Profile { get { return (DefaultProfile)Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }

    #region Properties
    /// <summary>
    /// Text of the button
    /// </summary>
    public string Text { get; set; }
    /// <summary>
    /// Simbol of the button
    /// </summary>
    public string Symbol { get; set; }
    /// <summary>
    /// Color of the button
    /// </summary>
    public string Color { get; set; }
    /// <summary>
    /// Color of the button when pushed
    /// </summary>
    public string PressColor { get; set; }
    /// <summary>
    /// Font color of the button text
    /// </summary>
    public string FontColor { get; set; }
    /// <summary>
    /// Style of panel where the button will be inserted
    /// </summary>
    public string PanelStyle { get; set; }
    /// <summary>
    /// altaVio Button
    /// </summary>
    public UserControls_Button BricksIButton { get { return altaVioButton; } }
    /// <summary>
    /// Manages the client side click
    /// </summary>
    public string OnClientClick { get; set; }
    /// <summary>
    /// Color of the symbol
    /// </summary>
    public string SymbolColor { get; set; }
    /// <summary>
    /// Indicates whether the button is pressed
    /// </summary>
    public bool Pressed { get { return altaVioButton.Pressed; } set { altaVioButton.Pressed = value; HiddenPressed = value; } }

    /// <summary>
    /// Indicates whether the button is pressed
    /// Hidden variable to save status
    /// </summary>
    public bool HiddenPressed
    { get { if (string.IsNullOrWhiteSpace(Selected.Value)) Selected.Value = "false"; return bool.Parse(Selected.Value); } set { Selected.Value = value.ToString(); } }

    #endregion
    #region Events

    /// <summary>
    /// Event when button was clicked
    /// </summary>
    public event EventHandler ButtonWasClicked;

    #endregion
    #region Methods

    /// <summary>
    /// Event: LOAD for this control
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Properties are copied on every load, so values set after Page_Load only reach the inner
        // button on the following request.
        altaVioButton.Text = Text;
        altaVioButton.Color = Color;
        altaVioButton.PressColor = PressColor;
        altaVioButton.Symbol = Symbol;
        altaVioButton.TextColor = FontColor;
        altaVioButton.SymbolColor = SymbolColor;

        // A blank OnClientClick leaves the inner button's own client handler untouched instead of
        // clearing it.
        if (!string.IsNullOrWhiteSpace(OnClientClick))
            altaVioButton.OnClientClick = OnClientClick;

        // Set Style
        if (!string.IsNullOrWhiteSpace(PanelStyle))
            RoundPanel.Attributes["Style"] += PanelStyle;

        // update button status
        altaVioButton.Pressed = HiddenPressed;
    }

    /// <summary>
    /// Event: PRE-RENDER
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Page_PreRender(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Event when button is clicked
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void altaVioButton_OnClick(object sender, EventArgs e)
    {
        // The handler is wired to an inner control of the button, so the button itself is the
        // sender's parent; a button with a different inner structure would make this cast throw.
        var btn = (UserControls_Button)((Control)sender).Parent;
        btn.Pressed = !btn.Pressed;

        // Mirror the new state into the hidden field, because Page_Load restores Pressed from it
        // on the next postback; skipping this reverts the toggle.
        HiddenPressed = btn.Pressed;

        if (ButtonWasClicked != null)
            ButtonWasClicked(this, e);
    }
    #endregion
}
