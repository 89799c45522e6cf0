/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetDimmer/PopUpDimmer.aspx (ChallengerNET/Site).
/// </summary>
public partial class Panels_Computer_Assistants_SetDimmer_PopUpDimmer
{
    protected global::ASP.usercontrols_button_ascx ButtonAus;
    protected global::ASP.usercontrols_button_ascx ButtonEin;
    protected global::ASP.usercontrols_button_ascx Button100;
    protected global::UserControls_Slider Slider;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivColor;
    protected global::System.Web.UI.WebControls.Label LabelColorDimmer;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivColorHue;
    protected global::UserControls_Slider SliderColorHue;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivColorSaturation;
    protected global::UserControls_Slider SliderColorSaturation;
    protected global::ASP.usercontrols_button_ascx ButtonCfg;
}
