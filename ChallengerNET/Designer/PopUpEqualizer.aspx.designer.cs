//------------------------------------------------------------------------------
// The declarations of the controls in the markup 073_part/src/PopUpEqualizer.aspx (073's page has no designer file;
// 114_ASP/src/PopUpEqualizer.aspx.designer.cs names the controls by their generated ASP.* classes).
//------------------------------------------------------------------------------

public partial class Panels_Computer_Media_PopUpEqualizer
{
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl popup_title;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divbuttons;
    protected global::UserControls_Slider SliderVolume;
    protected global::UserControls_Slider SliderBass;
    protected global::UserControls_Slider SliderMiddle;
    protected global::UserControls_Slider SliderTreble;
    protected global::UserControls_Slider SliderBalance;
    protected global::UserControls_Button ButtonReset;
}
