/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Calendar/ConfigTabCalendarControl.ascx that its
/// generated class (117_ASP/src/ASP/ConfigTabCalendarControl.ascx.g.cs) builds and its code-behind uses.
/// </summary>
public partial class Panels_Computer_Assistants_Calendar_ConfigTabCalendarControl
{
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTab;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowName;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDescription;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowImport;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowEntries;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDeleteCalendar;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowImportFrom;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowUpdateInterval;
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowImportPath;
    protected global::System.Web.UI.WebControls.Literal LiteralNodeName;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonRenameNode;
    protected global::System.Web.UI.UpdatePanel UpdatePanelRename;
    protected global::ASP.usercontrols_button_ascx ButtonRenameNode;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::ASP.usercontrols_button_ascx ButtonShowImportSettings;
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivImportInfo;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivImportSettings;
    protected global::System.Web.UI.WebControls.ListBox ListBoxImportFrom;
    protected global::System.Web.UI.WebControls.TextBox TextBoxImportInterval;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivImportPath;
    protected global::System.Web.UI.WebControls.TextBox TextBoxImportPath;
    protected global::ASP.usercontrols_button_ascx ButtonImport;
    protected global::System.Web.UI.UpdatePanel UpdatePanelEntries;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivEntriesHeader;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivEntriesNone;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderEntries;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivNewEntry;
    protected global::ASP.usercontrols_button_ascx ButtonNewEntry;
    protected global::ASP.usercontrols_button_ascx ButtonDeleteAllEntries;
    protected global::System.Web.UI.WebControls.Label LabelErrorEntries;
    protected global::ASP.usercontrols_button_ascx ButtonDeleteCalendar;
}
