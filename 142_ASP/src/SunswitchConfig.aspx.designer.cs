public partial class Panels_Computer_Assistants_Sunswitch_SunswitchConfig {
	
	/// <summary>
	/// Profile property.
	/// </summary>
	protected System.Web.Profile.DefaultProfile Profile {
		get {
			return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
		}
	}
	
	/// <summary>
	/// ApplicationInstance property.
	/// </summary>
	protected ASP.global_asax ApplicationInstance {
		get {
			return ((ASP.global_asax)(this.Context.ApplicationInstance));
		}
	}
	
	/// <summary>
	/// Master property.
	/// </summary>
	public new ASP.masterpages_config_master Master {
		get {
			return ((ASP.masterpages_config_master)(base.Master));
		}
	}
	
	/// <summary>
	/// SelectedValueChoice control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.HiddenField SelectedValueChoice;
	
	/// <summary>
	/// SelectedValueType control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.HiddenField SelectedValueType;
	
	/// <summary>
	/// SelectedScene control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.HiddenField SelectedScene;
	
	/// <summary>
	/// Selectedalarm control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.HiddenField Selectedalarm;
	
	/// <summary>
	/// SunTimesValues control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.HiddenField SunTimesValues;
	
	/// <summary>
	/// SunRise control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.HiddenField SunRise;
	
	/// <summary>
	/// SunSet control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.HiddenField SunSet;
	
	/// <summary>
	/// TextBoxDescription control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
	
	/// <summary>
	/// ConfigRowDescription control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDescription;
	
	/// <summary>
	/// Week control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::ASP.panels_computer_assistants_timeswitch_weekcontrol_ascx Week;
	
	/// <summary>
	/// ConfigRowWeekdays control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowWeekdays;
	
	/// <summary>
	/// ButtonAlways control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::ASP.usercontrols_button_ascx ButtonAlways;
	
	/// <summary>
	/// PanelAlways control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.Panel PanelAlways;
	
	/// <summary>
	/// MonthFrom control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.DropDownList MonthFrom;
	
	/// <summary>
	/// DayFrom control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.DropDownList DayFrom;
	
	/// <summary>
	/// MonthTo control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.DropDownList MonthTo;
	
	/// <summary>
	/// DayTo control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.DropDownList DayTo;
	
	/// <summary>
	/// DateUpdatePanel control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.UpdatePanel DateUpdatePanel;
	
	/// <summary>
	/// ConfigRowDate control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDate;
	
	/// <summary>
	/// textBoxIndex control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.TextBox textBoxIndex;
	
	/// <summary>
	/// ConfigRowIndex control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowIndex;
	
	/// <summary>
	/// entryNameHidden control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.HiddenField entryNameHidden;
	
	/// <summary>
	/// Span2 control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.HtmlControls.HtmlGenericControl Span2;
	
	/// <summary>
	/// Span1 control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.HtmlControls.HtmlGenericControl Span1;
	
	/// <summary>
	/// sunSwitchEntryDiv control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.HtmlControls.HtmlGenericControl sunSwitchEntryDiv;
	
	/// <summary>
	/// UpdatePanelEntries control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.UpdatePanel UpdatePanelEntries;
	
	/// <summary>
	/// ConfigRowEntries control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowEntries;
	
	/// <summary>
	/// AssistantPlaceHolder control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.PlaceHolder AssistantPlaceHolder;
	
	/// <summary>
	/// UpdatePanelFunctionButtons control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.UpdatePanel UpdatePanelFunctionButtons;
	
	/// <summary>
	/// ButtonDeleteTimeSwitch control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::ASP.usercontrols_button_ascx ButtonDeleteTimeSwitch;
	
	/// <summary>
	/// ConfigRowDeleteCalendar control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDeleteCalendar;
	
	/// <summary>
	/// URL_TextBox control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.TextBox URL_TextBox;
	
	/// <summary>
	/// ConfigRowDisplayRawUrl control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDisplayRawUrl;
	
	/// <summary>
	/// ConfigTabTimeSwitch control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabTimeSwitch;
}
