/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Messageing/MessagePrg.aspx (its generated class
/// 111_ASP/src/ASP/panels_computer_assistants_messageing_messageprg_aspx.cs builds them) that the
/// page class holds. The page uses the session (its master page does), which a page compiled from
/// markup has by default; the generated class does not name it, so it is named here.
/// </summary>
public partial class Panels_Computer_Assistants_Messageing_MessagePrg : System.Web.SessionState.IRequiresSessionState
{
    protected global::UserControls_Config_ConfigTabControl Local;
    protected global::UserControls_Config_ConfigRowControl ConfigRowDescription;
    protected global::System.Web.UI.WebControls.TextBox DescTextBoxLocal;
    protected global::UserControls_Config_ConfigRowControl ConfigRowPrgAlarm;
    protected global::UserControls_Config_PrgEditControl PrgAlarm;
    protected global::UserControls_Config_ConfigRowControl ConfigRowPrgWarn;
    protected global::UserControls_Config_PrgEditControl PrgWarning;
    protected global::UserControls_Config_ConfigRowControl ConfigRowPrgInfo;
    protected global::UserControls_Config_PrgEditControl PrgInfo;
    protected global::UserControls_Config_ConfigRowControl ConfigRowPrgNotification;
    protected global::UserControls_Config_PrgEditControl PrgNotification;
    protected global::UserControls_Config_ConfigTabControl ConfigTab1;
    protected global::UserControls_Config_ConfigRowControl ConfigRow2;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescriptionSMS;
    protected global::UserControls_Config_ConfigRowControl ConfigRowSMS;
    protected global::UserControls_Config_PrgEditControl PrgSMS;
}
