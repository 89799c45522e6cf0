/*
 * Code-behind for a pop-up that collects a text value and a choice from a drop-down built from a
 * process's steps. Assigning Process fills the drop-down, and the isTimeOut flag read at that
 * moment decides whether the time-out panel and extra entries appear. Property setters pass text
 * straight into the child controls. Showing the pop-up registers client start-up scripts. Save
 * clicks are forwarded to subscribers of EventSaveClicked, while discard clears the text box and
 * hides the pop-up.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;

using HouseBaseData.Controls.Processes;

public partial class Panels_Computer_Assistants_SetProcess_PopUpLinkProcessStep : System.Web.UI.UserControl
{
    /// <summary>
    /// Casts the request's profile and application objects to the site's generated types.
    /// </summary>
    protected DefaultProfile Profile { get { return (DefaultProfile)Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }

    private EventHandler _EventSaveClicked;

    public event EventHandler EventSaveClicked
    {
        add { _EventSaveClicked += value; }
        remove { _EventSaveClicked -= value; }
    }

    private HBProcess _process;
    /// <summary>
    /// The setter calls SetDropdownItems on every assignment, so isTimeOut must already be set
    /// before Process is assigned.
    /// </summary>
    public HBProcess Process
    {
        get { return _process; }
        set
        {
            _process = value;
            SetDropdownItems();
        }
    }

    public UserControls_Button SaveControl { get { return SaveClicked; } }

    public bool PopUpVisible
    {
        get { return PopUpSimple.Visible; }
        set
        {
            // The blocker and the pop-up always switch together.
            ContentBlocker.Visible = value;
            PopUpSimple.Visible = value;
            if (value)
            {
                // Each call uses a distinct key, so all three scripts are emitted; the "dropdown"
                // key matches the one in SetDropdownItems, so a page registering both emits that
                // script once.
                ScriptManager.RegisterStartupScript(this.Page, GetType(), "Bind", "BindPopUpTextBox()", true);
                ScriptManager.RegisterStartupScript(this.Page, GetType(), "focus", "MoveFocus()", true);
                ScriptManager.RegisterStartupScript(this.Page, GetType(), "dropdown", "BindDropDown()", true);
            }
        }
    }


    protected void Page_Load(object sender, EventArgs e)
    {
        DropDownChooseExisting.ForeColor = System.Drawing.Color.Black;
        DropDownChooseExisting.BackColor = System.Drawing.Color.White;
        DropDownChooseExisting.BorderColor = System.Drawing.Color.FromArgb(50, 50, 50);
        DropDownChooseExisting.Font.Bold = true;
        DropDownChooseExisting.Attributes["style"] = "border-radius: 5px;padding-left:5px;";
    }
    public string OkText
    {
        set { SaveClicked.Text = value; }
    }

    public string DiscardText
    {
        set { DiscardClicked.Text = value; }
    }

    public string TextBoxText
    {
        get { return InputTextbox.Text; }
        set { InputTextbox.Text = value; }
    }

    public string SelectedDropDownValue
    {
        get { return DropDownChooseExisting.SelectedValue; }
        set
        {
            // Clears any earlier selection before selecting by value; a value that matches no item
            // is rejected by the list control with an exception.
            DropDownChooseExisting.ClearSelection();
            DropDownChooseExisting.SelectedValue = value;
        }
    }

    public string TimeOutTime
    {
        get { return TimeOutTextBox.Text; }
        set { TimeOutTextBox.Text = value; }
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

    public string DropDownDesc
    {
        get { return DescriptionLabel1.Text; }
        set { DescriptionLabel1.Text = value; }
    }

    public string TimeOutDesc
    {
        get { return TimeOutLabel.Text; }
        set { TimeOutLabel.Text = value; }
    }

    /// <summary>
    /// Read only inside SetDropdownItems, so changing it after Process is set has no effect until
    /// the next assignment.
    /// </summary>
    public bool isTimeOut = false;
    private void SetDropdownItems()
    {
        if (Process != null)
        {
            // Items are appended without clearing, so assigning Process twice duplicates the list.
            // "New" carries an empty value, which callers can tell apart from step names.
            DropDownChooseExisting.Items.Add(new ListItem("New", ""));
            if (isTimeOut)
            {
                // Values start with an underscore, which separates them from step entries, e.g.
                // "Abort" yields "_Abort".
                DropDownChooseExisting.Items.Add(new ListItem("Start", "_Start"));
                DropDownChooseExisting.Items.Add(new ListItem("Abort", "_Abort"));
                DropDownChooseExisting.Items.Add(new ListItem("Next", "_Next"));
                DropDownChooseExisting.Items.Add(new ListItem("Previous", "_Prev"));

                // Appends to any existing inline style rather than replacing it.
                DropDownPanel.Attributes["style"] += ";margin-top:15px !important;";
                TextBoxPanel.Attributes["style"] += ";margin-top:10px !important;";
                TimeOutPanel.Attributes["style"] += ";margin-top:25px !important;";
                // The extra 40 pixels over the 250 used otherwise make room for the time-out
                // panel.
                PopUpSimple.Height = 290;
                TimeOutPanel.Visible = true;
            }
            else
            {
                PopUpSimple.Height = 250;
                TimeOutPanel.Visible = false;           
            }
            foreach (HBProcessStep step in Process.SortStepsByNext())
            {

                // Adding a plain string makes the step's EntryName both the text and the value, in
                // the order SortStepsByNext returns.
                DropDownChooseExisting.Items.Add(step.EntryName);
            }
            ScriptManager.RegisterStartupScript(Page, GetType(), "dropdown", "BindDropDown()", true);
            
        }
    }

    protected void Page_PreRender(object sender, EventArgs e) { }

    protected void SaveClicked_OnClick(object sender, EventArgs e)
    {
        // With no subscribers the click does nothing.
        if (_EventSaveClicked != null)
        { _EventSaveClicked(sender, e); }
    }

    protected void DiscardClicked_OnClick(object sender, EventArgs e)
    {
        // Clears only the text box; the drop-down selection and time-out text are kept.
        InputTextbox.Text = string.Empty;
        PopUpVisible = false;
    }
}
