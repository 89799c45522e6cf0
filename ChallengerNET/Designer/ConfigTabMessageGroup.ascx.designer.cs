/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Messageing/ConfigTabMessageGroup.ascx
/// (156_Messageing/src/Panels/Computer/Assistants/Messageing/ConfigTabMessageGroup.ascx) that its
/// code-behind uses.
/// </summary>
public partial class Panels_Computer_Assistants_Messageing_ConfigTabMessageGroup
{
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabMessageGroup;
    protected global::System.Web.UI.WebControls.HiddenField HiddenExtraControls;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldButtonForNew;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMemberEntries;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx newEntryRow;
    protected global::System.Web.UI.WebControls.Panel PanelNewChoices;
    protected global::ASP.usercontrols_button_ascx local;
    protected global::ASP.usercontrols_button_ascx sms;
    protected global::ASP.usercontrols_button_ascx mail;
    protected global::ASP.usercontrols_button_ascx phone;
    protected global::System.Web.UI.WebControls.Panel PanelNewMessageGroupEntry;
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewMessageGroupEntry;
    protected global::System.Web.UI.WebControls.Panel PanelLocalButtons;
    protected global::ASP.usercontrols_button_ascx alert;
    protected global::ASP.usercontrols_button_ascx warning;
    protected global::ASP.usercontrols_button_ascx info;
    protected global::ASP.usercontrols_button_ascx message;
    protected global::ASP.usercontrols_button_ascx ButtonNewMessageGroupEntry;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDeleteMessageGroup;
    protected global::ASP.usercontrols_button_ascx ButtonDeleteMessageGroup;
}
