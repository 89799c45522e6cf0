/*
 * Renders one identity as a row: it fills the title, tooltip and subtitle from the assigned
 * HBIdentity and marks each weekday panel whose day is active with an extra "ActiveDay" class.
 * Users holding the "Identity_Prg" right get an editable active toggle, and pressing the day area
 * clicks the configure button on the client. All other users see a read-only status label instead.
 * The configure click redirects to ConfigIdentity.aspx with the identity's URL-encoded
 * HouseBasePath, and changing the toggle writes its value back to Identity.Active.
 */
using System;
using System.Web.Profile;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Identity;

public partial class Panels_Computer_Assistants_IdentityManagement_IdentityEntry : System.Web.UI.UserControl
{
    protected HtmlGenericControl SpanMonday;
    protected Panel Monday;
    protected HtmlGenericControl SpanTuesday;
    protected Panel PanelTue;
    protected HtmlGenericControl SpanWednesday;
    protected Panel PanelWed;
    protected HtmlGenericControl SpanThursday;
    protected Panel PanelThu;
    protected HtmlGenericControl SpanFriday;
    protected Panel PanelFri;
    protected HtmlGenericControl SpanSaturday;
    protected Panel PanelSat;
    protected HtmlGenericControl SpanSunday;
    protected Panel PanelSun;
    /// <summary>
    /// Container of the day panels; it gets a client-side mousedown handler only when the user
    /// holds the Identity_Prg right.
    /// </summary>
    protected Panel PanelDays;
    protected UserControls_Config_BoolControl EntryActive;
    protected Label ActiveLabel;
    protected Panel EntryActivePanel;
    protected UserControls_Button ConfigIdentity;
    protected UserControls_Config_ConfigRowControl EntryRow;

    protected DefaultProfile Profile { get { return (DefaultProfile)Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }

    /// <summary>
    /// Only decides whether the configure button is shown; the right to toggle Active is checked
    /// separately in Page_Load.
    /// </summary>
    public bool ShowConfig { get; set; }

    /// <summary>
    /// Must be set by the host before Page_Load, which reads it without a null check.
    /// </summary>
    public HBIdentity Identity { get; set; }

    /// <summary>
    /// Event: LOAD for this control
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Page_Load(object sender, EventArgs e)
    {
        EntryRow.Title = Identity.Name;
        EntryRow.Tooltip = Identity.AttributesToString();
        EntryRow.Subtitle = Identity.CategoryDescription;
        ConfigIdentity.Visible = ShowConfig;
        
        // Select Days
        this.Monday.CssClass += Identity.IsDayOfWeekActive(DayOfWeek.Monday) ? " ActiveDay" : string.Empty;
        // The leading space keeps "ActiveDay" separate from any class the panel already has, e.g.
        // "Day" becomes "Day ActiveDay".
        this.PanelTue.CssClass += Identity.IsDayOfWeekActive(DayOfWeek.Tuesday) ? " ActiveDay" : string.Empty;
        this.PanelWed.CssClass += Identity.IsDayOfWeekActive(DayOfWeek.Wednesday) ? " ActiveDay" : string.Empty;
        this.PanelThu.CssClass += Identity.IsDayOfWeekActive(DayOfWeek.Thursday) ? " ActiveDay" : string.Empty;
        this.PanelFri.CssClass += Identity.IsDayOfWeekActive(DayOfWeek.Friday) ? " ActiveDay" : string.Empty;
        this.PanelSat.CssClass += Identity.IsDayOfWeekActive(DayOfWeek.Saturday) ? " ActiveDay" : string.Empty;
        this.PanelSun.CssClass += Identity.IsDayOfWeekActive(DayOfWeek.Sunday) ? " ActiveDay" : string.Empty;

        // Is User allow to control the Identities?
        if (SecurityHelper.HasRight("Identity_Prg"))
        {
            // Config Control
            EntryActive.BoolValue = Identity.Active;
            ActiveLabel.Visible = false;
            // Produces script such as $('#x').click(); where x is the image button's ClientID.
            this.PanelDays.Attributes["onmousedown"] = "$('#" + ConfigIdentity.GetImageButton().ClientID + "').click();";
            
        }
        else
        {
            this.EntryActive.Visible = false;
            // Show label
            bool active = Identity.Active;
            // The class is reset to "status" before the suffix is added, so it ends as either
            // "status active" or "status deactivated".
            ActiveLabel.CssClass = "status";
            ActiveLabel.CssClass += active ? " active" : " deactivated";
            ActiveLabel.Text = active ? Resources.Resource.CONFIG_ACTIVE : Resources.Resource.DEACTIVATED;
        }

    }

    /// <summary>
    /// Click Configure
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void ConfigButton_OnClick(object sender, EventArgs e)
    {
        // Redirect to config
        Response.Redirect("ConfigIdentity.aspx?Identity=" + Visi2Helper.UrlEncode(Identity.HouseBasePath) + "&BackAds=Identities.aspx");
    }

    /// <summary>
    /// Value of active has changed
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void EntryActive_OnClick(object sender, EventArgs e)
    {
        // Writes the toggle's current value straight into the identity.
        Identity.Active = EntryActive.BoolValue;
    }

}
