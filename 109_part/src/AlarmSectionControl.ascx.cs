/*
 * Shows one alarm section as a toggle button whose pressed state is mirrored into the hidden field
 * Selected, so the selection survives postbacks. Page_Load pushes Text, Color and CssClass onto
 * the inner button and seeds the field on first load. A click toggles the field, and on a postback
 * Page_PreRender copies the field back onto the button, but only when AllowSelection is set.
 */
using System;
using HouseBaseData.Controls.AlarmZones;

// ReSharper disable once CheckNamespace
public partial class mobile_Assistants_AlarmZones_AlarmSectionControl : System.Web.UI.UserControl
{
    protected new System.Web.Profile.DefaultProfile Profile => (System.Web.Profile.DefaultProfile)Context.Profile;
    protected new ASP.global_asax ApplicationInstance => (ASP.global_asax)Context.ApplicationInstance;
    /// <summary>
    /// Setting writes both the button and the hidden field, keeping them in step.
    /// </summary>
    public bool IsSelected { get => ((UserControls_Button)ButtonSection).Pressed;
        set
        {
            ((UserControls_Button)ButtonSection).Pressed = value; Selected.Value = value.ToString();
        }
    }
    public HBSection Section { get; set; }

    /// <summary>
    /// Reads the hidden field, not the button; an empty or non-boolean value makes bool.Parse
    /// throw, which yields false.
    /// </summary>
    public bool GetSelectedStatus()
    {
        try
        {
            return bool.Parse(Selected.Value);
        }
        catch (Exception)
        {
            return false;
        }
    }
    public string CssClass { get; set; }

    private string _color;
    public string Color
    {
        get => _color;
        set
        {
            _color = value;
            ((UserControls_Button)ButtonSection).Color = value;
        }
    }

    private string _textColor;
    public string TextColor
    {
        get => _textColor;
        set
        {
            _textColor = value;
            ((UserControls_Button)ButtonSection).TextColor = value;
        }
    }

    public bool AllowSelection { get; set; }
    public string Text { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        ((UserControls_Button)ButtonSection).Text = Text;
        if (!IsPostBack)
        {
            Selected.Value = IsSelected.ToString();
        }

        ((UserControls_Button)ButtonSection).Color = _color;
        ButtonPanel.CssClass = CssClass;
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        // Without AllowSelection the posted field value is never applied back to the button.
        if(!AllowSelection) return;

        if (!IsPostBack)
        {
            Selected.Value = IsSelected.ToString();
        }
        else
        {
            // On a postback the field is the source of truth, for example "True" sets Pressed to
            // true.
            if(!string.IsNullOrWhiteSpace(Selected.Value)) IsSelected = bool.Parse(Selected.Value);
        }
    }

    protected void ButtonSection_OnClick(object sender, EventArgs e)
    {
        // The sender sits inside the button control, so its Parent is the button.
        UserControls_Button btn = (UserControls_Button)((System.Web.UI.Control) sender).Parent;
        // An empty field takes the button's current Pressed value; otherwise the stored value is
        // flipped, "True" becoming "False".
        Selected.Value = string.IsNullOrWhiteSpace(Selected.Value) ? btn.Pressed.ToString() : (!bool.Parse(Selected.Value)).ToString();
    }
}
