/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetStoren/PopUpShutter.aspx (186_UserControls/src/PopUpShutter.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_SetStoren_PopUpShutter
{
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    protected global::System.Web.UI.WebControls.HiddenField ProcLamPos;
    protected global::System.Web.UI.WebControls.HiddenField ProcHeight;
    protected global::System.Web.UI.WebControls.HiddenField HeightDisabled;
    protected global::System.Web.UI.WebControls.HiddenField LamPosDisabled;
    protected global::System.Web.UI.WebControls.HiddenField LamPosManual;
    protected global::System.Web.UI.UpdatePanel UpdatePanel1;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl popUpInfo;
    protected global::Mobile_UserControls_MobileMapPopupShutter shutterMobile;
    protected global::ASP.usercontrols_button_ascx ButtonCfg;
    protected global::ASP.usercontrols_button_ascx ButtonClose;
    protected global::ASP.usercontrols_button_ascx ButtonOk;
}
