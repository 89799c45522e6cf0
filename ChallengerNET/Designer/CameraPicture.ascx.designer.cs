/// <summary>
/// The controls of ~/UserControls/CameraPicture.ascx, as its generated class
/// (124_ASP/src/ASP/camerapicture.ascx.cs) builds them.
/// </summary>
public partial class UserControls_CameraPicture
{
    protected global::System.Web.UI.HtmlControls.HtmlImage CameraPicture;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivCameraPicture;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldRefreshSpeedInMs;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldSource;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldIsCamReady;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldPressedButton;
    protected global::ASP.usercontrols_button_ascx ButtonFps1;
    protected global::ASP.usercontrols_button_ascx ButtonFps2;
    protected global::ASP.usercontrols_button_ascx ButtonFps5;
    protected global::ASP.usercontrols_button_ascx ButtonMjpeg;
    protected global::ASP.usercontrols_button_ascx ButtonStandPic;
    protected global::ASP.usercontrols_button_ascx ButtonMotionPic;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivFps;
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivFooter;
    protected global::System.Web.UI.Timer TimerAutoPostBack;
    protected global::System.Web.UI.UpdatePanel UpdatePanelAutoPostBack;
}
