/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Status/ConfigTabStatusControl.ascx (050), which its
/// generated class (050_ASP/src/ASP) builds and sets.
/// </summary>
public partial class Panels_Computer_Assistants_Status_ConfigTabStatusControl
{
    protected global::System.Web.UI.WebControls.Literal LiteralNodeName;
    protected global::ASP.usercontrols_button_ascx ButtonRenameNode;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonRenameNode;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDescription;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderEntries;
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewChoice;
    protected global::ASP.usercontrols_button_ascx ButtonNewChoice;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowNewEntry;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolShow;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowShow;
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolAutoMode;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowAutoMode;
    protected global::ASP.usercontrols_button_ascx SetToProfiMode;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPro;
    protected global::ASP.usercontrols_button_ascx ButtonDeleteStatus;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDeleteStatus;
    protected global::ASP.panels_computer_popups_popuponetextbox_ascx PopUpRenameEntry;
    protected global::System.Web.UI.Timer TimerAutoPostBack;
    protected global::System.Web.UI.UpdatePanel UpdatePanelAutoPostBack;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTab;
}
