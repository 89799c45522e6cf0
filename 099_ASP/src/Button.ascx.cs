/*
 * Holds a set of trimmed string settings for a button and forwards clicks to its own Click event.
 * Every setter except Type calls AltavioUpdatePanel.Update after storing the trimmed value, so a
 * change is pushed to the panel as well as kept in the field. Type is stored lowercased, and
 * Page_Load compares it with "toggle" to seed the Toggle hidden field. The two handlers
 * ButtonClick and ButtonToggleChange both raise Click with this control as sender; the toggle
 * handler also flips the Toggle value afterwards.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Button : UserControl
{
    #region Properties

    private string type = "Push";
    public string Type
    {
        // Lowercasing lets Page_Load match "toggle" whatever case the caller used; unlike the
        // other setters, this one does not call Update. A null value throws at Trim, as in every
        // setter here.
        set { type = value.Trim().ToLower(); }
        get { return type; }
    }

    private string imageSize = "48";
    public string ImageSize
    {
        set
        {
            imageSize = value.Trim();
            // The string stays in whatever form the caller gives; only leading and trailing white
            // space is removed, so " 64 " is stored as "64".
            AltavioUpdatePanel.Update();
        }
        get { return imageSize; }
    }

    private string textSize = "15";
    public string TextSize
    {
        set
        {
            textSize = value.Trim();
            AltavioUpdatePanel.Update();
        }
        get { return textSize; }
    }

    private string symbol = "";
    public string Symbol
    {
        set
        {
            symbol = value.Trim();
            AltavioUpdatePanel.Update();
        }
        get { return symbol; }
    }

    private string color = "DimGray";
    public string Color
    {
        set
        {
            color = value.Trim();
            AltavioUpdatePanel.Update();
        }
        get { return color; }
    }

    private string opaque = "100";
    public string Opaque
    {
        set
        {
            opaque = value.Trim();
            AltavioUpdatePanel.Update();
        }
        get { return opaque; }
    }

    private string text = "";
    public string Text
    {
        set
        {
            text = value.Trim();
            AltavioUpdatePanel.Update();
        }
        get { return text; }
    }

    private string backgroundType = "";
    public string BackgroundType
    {
        set
        {
            backgroundType = value.Trim();
            AltavioUpdatePanel.Update();
        }
        get { return backgroundType; }
    }

    private string backgroundColor = "";
    public string BackgroundColor
    {
        set
        {
            backgroundColor = value.Trim();
            AltavioUpdatePanel.Update();
        }
        get { return backgroundColor; }
    }

    private string tooltip = "";
    public string Tooltip
    {
        set
        {
            tooltip = value.Trim();
            AltavioUpdatePanel.Update();
        }
        get { return tooltip; }
    }

    /// <summary>
    /// Raised by both ButtonClick and ButtonToggleChange, with this control as sender instead of
    /// the inner control.
    /// </summary>
    public event EventHandler Click;

    private string onClientClick = "";
    public string OnClientClick
    {
        set
        {
            onClientClick = value.Trim();
            AltavioUpdatePanel.Update();
        }
        get { return onClientClick; }
    }

    #endregion

    #region Private

    protected void Page_Load(object Sender, EventArgs E)
    {
        // A toggle button starts in the on state on the first load; postbacks keep the posted state.
        if (!IsPostBack && Type == "toggle")
            Toggle.Value = "1";
    }

    protected new Unit Width { get; set; }
    protected new Unit Height { get; set; }

    protected void ButtonClick(object Sender, EventArgs Event)
    {
        // Without any subscriber the click is dropped silently.
        if (Click != null)
            Click(this, Event);
    }

    protected void ButtonToggleChange(object Sender, EventArgs Event)
    {
        if (Click != null)
            Click(this, Event);

        // Flipping after the handlers run means they see the state from before the click; "0"
        // becomes "1", while "1" and any other value, including "", become "0".
        Toggle.Value = (Toggle.Value == "0" ? "1" : "0");
    }
    #endregion
}
