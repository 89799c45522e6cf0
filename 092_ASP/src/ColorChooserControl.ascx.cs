/*
 * Lets the user pick a color from a fixed palette of buttons and stores it as text through Hba
 * under SaveName. Page_Load gives every palette button a browser-side click script that writes a
 * double-quoted hex value into TextBoxColor. On the first request it loads the stored value and
 * tints ColorDisplay with it. ButtonColorClicked is a server-side alternative that fills the same
 * textbox, quoted or not. Hba and SaveName must be set before Page_Load for loading, and Save must
 * be called afterwards to persist the textbox.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;

public partial class UserControls_Config_ColorChooserControl : System.Web.UI.UserControl
{
    public HouseBaseAccess Hba { get; set; }

    public string ColorName { get; set; }

    public string SaveName { get; set; }

    public bool HideTextBoxAndAssistant { get; set; }

    public bool HideAssistant { get; set; }

    /// <summary>
    /// True while the assistant is shown; ButtonColorClicked then wraps the value in double quotes,
    /// otherwise it stores it bare.
    /// </summary>
    private bool AddQoutes
    {
        get
        {
            return !HideAssistant;
        }
    }

    public TextBox ColorTextBox
    {
        get
        {
            return TextBoxColor;
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        ColorChoiceLabel.Text = ColorName;

        // These scripts are attached before the IsPostBack check, so they run on every request;
        // "return" lets the wizard's result decide whether the click goes on.
        ButtonColorAssistant.OnClientClick += "return top.showStringExpressionWizard(" + TextBoxColor.ClientID + ");";

        // For a button whose Color is "FF0000", the script calls setColor plus the textbox
        // ClientID with '"#FF0000"' and then returns false to cancel the browser's default click
        // action; this path always passes the quoted form, whatever HideAssistant says.
        Button1.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button1.Color + "\"');return false;";
        Button2.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button2.Color + "\"');return false;";
        Button3.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button3.Color + "\"');return false;";
        Button9.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button9.Color + "\"');return false;";
        Button10.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button10.Color + "\"');return false;";
        Button11.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button11.Color + "\"');return false;";
        Button12.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button12.Color + "\"');return false;";
        Button25.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button25.Color + "\"');return false;";
        Button26.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button26.Color + "\"');return false;";
        Button27.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button27.Color + "\"');return false;";
        Button29.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button29.Color + "\"');return false;";
        Button33.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button33.Color + "\"');return false;";
        Button34.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button34.Color + "\"');return false;";
        Button35.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button35.Color + "\"');return false;";
        Button36.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button36.Color + "\"');return false;";
        Button37.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button37.Color + "\"');return false;";
        Button39.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button39.Color + "\"');return false;";
        Button41.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button41.Color + "\"');return false;";
        Button43.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button43.Color + "\"');return false;";
        Button45.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button45.Color + "\"');return false;";
        Button46.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button46.Color + "\"');return false;";
        Button47.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button47.Color + "\"');return false;";
        Button48.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button48.Color + "\"');return false;";
        Button52.OnClientClick += "setColor" + TextBoxColor.ClientID + "('\"#" + Button52.Color + "\"');return false;";

        // Loading happens only on the first request; on postbacks the textbox keeps its posted
        // value.
        if (IsPostBack) return;

        if (Hba != null)
        {
            TextBoxColor.Text = Hba.ReadText(SaveName, string.Empty);
            if (!string.IsNullOrWhiteSpace(TextBoxColor.Text))
            {
                // Quotes are stripped for CSS, so a stored "\"#FF0000\"" appends
                // background-color:#FF0000; to the existing style.
                ColorDisplay.Attributes["style"] += "background-color:" + TextBoxColor.Text.Replace("\"", "") + ";";
            }
            if(HideTextBoxAndAssistant)
            {
                // Hidden through CSS rather than Visible=false, so the textbox is still rendered
                // and its value still posts back and reaches Save.
                TextBoxColor.Attributes["style"] = "display: none;";
                ButtonColorAssistant.Visible = false;
            }
        }
        else if (!string.IsNullOrWhiteSpace(TextBoxColor.Text))
        {
            // Without Hba, the preview uses whatever text the textbox already holds, such as a
            // value set in markup.
            ColorDisplay.Attributes["style"] += "background-color:" + TextBoxColor.Text.Replace("\"", "") + ";";            
        }        
    }

    protected void ButtonColorClicked(object sender, EventArgs e)
    {
        // The sender is expected to sit directly inside a UserControls_Button; any other parent
        // makes this cast throw InvalidCastException.
        var button = (UserControls_Button)((Control)sender).Parent;
        if (AddQoutes)
        {
            TextBoxColor.Text = "\"#" + button.Color + "\"";
        }
        else
        {
            TextBoxColor.Text = "#" + button.Color;
        }       
        if (HideTextBoxAndAssistant)
        {
            // Marks the chosen button as pressed, since the hidden textbox cannot show the
            // selection.
            button.Pressed = true;
        }
    }

    /// <summary>
    /// Writes the textbox text unvalidated; it does nothing when Hba is null.
    /// </summary>
    public void Save()
    {
        if(Hba==null)
        {
            return;
        }
        Hba.WriteText(SaveName, TextBoxColor.Text);
    }
}
