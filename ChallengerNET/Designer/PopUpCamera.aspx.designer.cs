/// <summary>
/// The controls of ~/Panels/Computer/Assistants/VideoCamera/PopUpCamera.aspx (080's markup).
/// </summary>
public partial class Panels_Computer_Assistants_VideoCamera_PopUpCamera
{
    protected global::UserControls_RefreshPicture CamPic;
    protected global::ASP.usercontrols_button_ascx ButtonViewCamPic;
    protected global::ASP.usercontrols_button_ascx ButtonHistory;
    protected global::ASP.usercontrols_button_ascx ButtonRec;
    protected global::ASP.usercontrols_button_ascx ButtonCfg;
}
