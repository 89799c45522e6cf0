public partial class Panels_Computer_Assistants_SetIndicator_PopUpIndicator
{
	protected global::ASP.usercontrols_button_ascx ButtonPreset0;
	protected global::ASP.usercontrols_button_ascx ButtonPreset1;
	protected global::ASP.usercontrols_button_ascx ButtonCfg;
}
