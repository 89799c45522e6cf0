/*
 * Shows a modal pop-up with a title, a description and one text box, and passes its save click to
 * listeners through EventSaveClicked. Showing it registers startup scripts that call
 * BindPopUpTextBox and MoveFocus on the client. Discarding empties the text box and hides the
 * pop-up.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_PopUps_PopUpOneTextBox : UserControl
{
    public event EventHandler EventSaveClicked;

    public UserControls_Button SaveControl
    {
        get { return SaveClicked; }
    }

    public bool PopUpVisible
    {
        get { return PopUpSimple.Visible; }
        set
        {
            ContentBlocker.Visible = value;
            PopUpSimple.Visible = value;
            if (value)
            {
                //Bind javascript functions
                ScriptManager.RegisterStartupScript(Page, GetType(), "Bind", "BindPopUpTextBox()", true);
                // The fixed keys "Bind" and "focus" keep each call registered once per request.
                ScriptManager.RegisterStartupScript(Page, GetType(), "focus", "MoveFocus()", true);
            }
        }
    }

    /// <summary>
    ///     Text of Ok-Button
    /// </summary>
    public string OkText
    {
        set { SaveClicked.Text = value; }
    }

    /// <summary>
    ///     Text of Cancel-Button
    /// </summary>
    public string DiscardText
    {
        set { DiscardClicked.Text = value; }
    }

    /// <summary>
    ///     Text of Textbox
    /// </summary>
    public string TextBoxText
    {
        get { return InputTextbox.Text; }
        set { InputTextbox.Text = value; }
    }

    public string Title
    {
        get { return PopUpTitle.Text; }
        set { PopUpTitle.Text = value; }
    }

    public string Description
    {
        get { return DescriptionLabel.Text; }
        set { DescriptionLabel.Text = value; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
    }

    protected void SaveClicked_OnClick(object sender, EventArgs e)
    {
        // Raising the event leaves the pop-up open and the text unchanged, so listeners read
        // TextBoxText and hide the pop-up themselves. With no listener, the click does nothing.
        if (EventSaveClicked != null)
        {
            EventSaveClicked(this, e);
        }
    }

    protected void DiscardClicked_OnClick(object sender, EventArgs e)
    {
        InputTextbox.Text = string.Empty;
        PopUpVisible = false;
    }
}
