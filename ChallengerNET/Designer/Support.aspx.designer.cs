/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Support/Support.aspx
/// (027_Support/src/Panels/Computer/Assistants/Support/Support.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_Support_Support
{
    protected global::System.Web.UI.WebControls.Panel PanelHotline;
    protected global::System.Web.UI.WebControls.Label LabelHotline;
    protected global::System.Web.UI.WebControls.Panel PanelIntegrator;
    protected global::UserControls_Button ButtonEdit;
    protected global::UserControls_Button ButtonSave;
    protected global::System.Web.UI.WebControls.Panel PanelShowIntegrator;
    protected global::System.Web.UI.WebControls.Label Labelintegrator;
    protected global::System.Web.UI.WebControls.Panel PanelEditIntegrator;
    protected global::System.Web.UI.WebControls.TextBox InputTitle;
    protected global::System.Web.UI.WebControls.TextBox InputAddress;
    protected global::System.Web.UI.WebControls.TextBox InputPlace;
    protected global::System.Web.UI.WebControls.TextBox InputTel;
    protected global::System.Web.UI.WebControls.TextBox InputFax;
    protected global::System.Web.UI.WebControls.TextBox InputMail;
    protected global::System.Web.UI.WebControls.TextBox InputWeb;
    protected global::System.Web.UI.WebControls.TextBox InputHotline;
    protected global::System.Web.UI.WebControls.Panel VersionLeftContainer;
    protected global::System.Web.UI.WebControls.Panel VersionContainer;
    protected global::System.Web.UI.WebControls.Label LabelVisi;
    protected global::System.Web.UI.WebControls.Label LabelBrowser;
    protected global::System.Web.UI.WebControls.Label LabelSerial;
}
