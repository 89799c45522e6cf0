/// <summary>
/// The controls of ~/Panels/Computer/Assistants/FunctionProfile/ConfigFunctionProfile.aspx (130's
/// markup) that its code-behind uses; the part has no designer file.
/// </summary>
public partial class Panels_Computer_Assistants_FunctionProfile_ConfigFunctionProfile
{
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabFunctionProfile;
    protected global::System.Web.UI.WebControls.ListBox ListBoxMap;
    protected global::System.Web.UI.WebControls.TextBox TextBoxRoom;
    protected global::System.Web.UI.WebControls.TextBox TextBoxGroup;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanConfigRowBool;

    public new global::ASP.masterpages_config_master Master
    {
        get { return (global::ASP.masterpages_config_master)base.Master; }
    }
}
