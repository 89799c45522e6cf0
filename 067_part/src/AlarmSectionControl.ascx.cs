/*
 * Wraps a toggle button for one alarm section and mirrors its pressed state into a hidden field so
 * the selection survives postbacks. Page_Load pushes Text, Color and CssClass to the child
 * controls and seeds the hidden field on the first request. A click flips the hidden field's
 * value, and PreRender copies that value back into the button when AllowSelection is set.
 * GetSelectedStatus reads the hidden field directly.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.AlarmZones;

public class Panels_Computer_Assistants_Alarm_AlarmSectionControl : UserControl
{
    protected HiddenField Selected;
    protected UserControls_Button ButtonSection;
    protected Panel ButtonPanel;

    private string _color;

    public bool IsSelected
    {
        get { return ButtonSection.Pressed; }
        // Writing the hidden field too keeps the value posted back next time in step with the
        // button.
        set { ButtonSection.Pressed = value; Selected.Value = value.ToString();}
    }

    public HBSection Section { get; set; }

    public bool GetSelectedStatus()
    {
        try
        {
            // bool.Parse accepts "True" or "False" in any case; empty or other text throws and is
            // reported as false.
            return bool.Parse(Selected.Value);
        }
        catch (Exception)
        {
            return false;
        }
    }

    public string CssClass { get; set; }

    public string Color
    {
        get { return _color; }
        set { _color = value; ButtonSection.Color = value; }
    }

    public bool AllowSelection { get; set; }

    public string Text { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        ButtonSection.Text = Text;

        if(!IsPostBack)
        {
            // On postback the field is left alone because it holds what the browser sent.
            Selected.Value = IsSelected.ToString();
        }
        ButtonSection.Color = _color;

        ButtonPanel.CssClass = CssClass;
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        if(AllowSelection)
        {
            if(!IsPostBack)
            {
                Selected.Value = IsSelected.ToString();
            }
            else
            {
                if(!string.IsNullOrWhiteSpace(Selected.Value))
                {
                    // On postback the hidden field wins: a field of "True" presses the button
                    // before it renders, and an empty field leaves the button as it is.
                    IsSelected = bool.Parse(Selected.Value);
                }
            }
        }
    }

    protected void ButtonSection_OnClick(object sender, EventArgs e)
    {
        // The button's Pressed state is used only when the hidden field is empty.
        UserControls_Button sectionButton = (UserControls_Button) ((Control) sender).Parent;

        if(!string.IsNullOrWhiteSpace(Selected.Value))
        {
            // Toggles the stored text, so "False" becomes "True" and back.
            Selected.Value = (!bool.Parse(Selected.Value)).ToString();
        }
        else
        {
            Selected.Value = sectionButton.Pressed.ToString();
        }
    }
}
