/*
 * Code-behind for one AttendSim entry row. It holds the title, subtitle, type and rights flag, and
 * in Page_Load copies them into the built labels and hidden fields for client script. Without
 * rights, the toggle becomes read-only and clicking it shows an error alert.
 */
using System;

public class Panels_Computer_Assistants_AttendSim_AttendSimEntryControl : System.Web.UI.UserControl
{
    protected System.Web.UI.WebControls.Label DescriptionLabel;
    protected System.Web.UI.WebControls.Label EntryNameLabel;
    protected System.Web.UI.HtmlControls.HtmlGenericControl entryNameDiv;
    protected ASP.usercontrols_config_boolcontrol_ascx EntryEnabledInAttendSim;
    protected System.Web.UI.WebControls.HiddenField HiddenFieldType;
    protected System.Web.UI.WebControls.HiddenField HiddenFieldName;
    protected System.Web.UI.WebControls.HiddenField HiddenFieldValue;

    protected new System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected new ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }

    public string Title { get; set; }
    public string SubTitle { get; set; }
    public string Type { get; set; }
    /// <summary>
    /// Reads and writes straight through to the bool toggle, so it works only after the control
    /// tree has been built.
    /// </summary>
    public bool IncludeInAttendSim
    {
        get { return EntryEnabledInAttendSim.BoolValue; }
        set { EntryEnabledInAttendSim.BoolValue = value; }
    }

    public bool Hasrights { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        HiddenFieldType.Value = Type;
        HiddenFieldName.Value = SubTitle;
        // Stored as lowercase "true" or "false".
        HiddenFieldValue.Value = IncludeInAttendSim.ToString().ToLower();

        if (!Hasrights)
        {
            EntryEnabledInAttendSim.IsReadOnly = true;
            // The message is URL-encoded before it is placed inside the quoted script argument.
            EntryEnabledInAttendSim.ClientClickScript = "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERR_NOT_ENOUGH_USER_RIGHTS) + "');";
        }

        DescriptionLabel.Text = Title;

        // Compares ignoring case, and also with SubTitle's underscores read as spaces. For
        // example, Title "Fire Alarm" and SubTitle "fire_alarm" match, so the name div gets the
        // visibility style and EntryNameLabel keeps no text.
        if (Title.Equals(SubTitle, StringComparison.CurrentCultureIgnoreCase)
            || Title.Equals(SubTitle.Replace("_", " "), StringComparison.CurrentCultureIgnoreCase))
        {
            entryNameDiv.Style.Value = "visibility:none";
        }
        else
        {
            EntryNameLabel.Text = SubTitle;
        }
    }
}
