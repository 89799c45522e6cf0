/// <summary>
/// Control declarations of ~/Panels/Computer/Panel/PopUpNewPanel.aspx (051): the controls its
/// generated class ASP.panels_computer_panel_popupnewpanel_aspx builds.
/// </summary>
public partial class Panels_Computer_Panel_PopUpNewPanel
{
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelName;
    protected global::System.Web.UI.WebControls.RequiredFieldValidator reqName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::System.Web.UI.WebControls.CustomValidator cusCustom;
    protected global::UserControls_Button ButtonSave;
    protected global::UserControls_Button ButtonClose;
}
