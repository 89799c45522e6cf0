/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetVideo/PopUpVideo.aspx (132_part/src/PopUpVideo.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_SetVideo_PopUpVideo
{
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    protected global::ASP.usercontrols_button_ascx ButtonConsumerOff;
    protected global::ASP.usercontrols_button_ascx ButtonConsumerOn;
    protected global::ASP.usercontrols_button_ascx ButtonVolumeDown;
    protected global::ASP.usercontrols_button_ascx ButtonVolumeUp;
    protected global::ASP.usercontrols_button_ascx ButtonMute;
    protected global::ASP.usercontrols_button_ascx ButtonDefault;
    protected global::ASP.usercontrols_button_ascx ButtonGoto;
    protected global::ASP.usercontrols_button_ascx ButtonCfg;
}
