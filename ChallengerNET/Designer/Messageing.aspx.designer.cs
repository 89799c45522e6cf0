/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Messageing/Messageing.aspx
/// (148_part/src/Messageing.aspx) that its code-behind uses.
/// </summary>
public partial class Panels_Computer_Assistants_Messageing_Messageing
{
    protected global::System.Web.UI.UpdatePanel MainUpdatePanel;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMessageGroup;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabNew;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxName;
    protected global::System.Web.UI.WebControls.Label LabelError;
    protected global::ASP.usercontrols_config_configrowemptycontrol_ascx ConfigRowCreateMessageGroup;
    protected global::ASP.usercontrols_button_ascx ButtonCreateMessageGroup;
}
