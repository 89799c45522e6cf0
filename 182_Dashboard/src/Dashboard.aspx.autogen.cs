#pragma warning disable 1591

[global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WebProjectClassGenerator" +
    "", "16.3.513.29428")]
[global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
public partial class Panels_Computer_Dashboard_Dashboard {
    
    /// <summary>
    /// Title control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label Title;
    
    /// <summary>
    /// cfgBtn control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl cfgBtn;
    
    /// <summary>
    /// WeatherLabel control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl WeatherLabel;
    
    /// <summary>
    /// WeatherLabelMobile control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl WeatherLabelMobile;
    
    /// <summary>
    /// meteoDiv control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl meteoDiv;
    
    /// <summary>
    /// MainStatusLabel control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label MainStatusLabel;
    
    /// <summary>
    /// HouseAttendSymbol control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl HouseAttendSymbol;
    
    /// <summary>
    /// centerHouse control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl centerHouse;
    
    /// <summary>
    /// SunRiseTime control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label SunRiseTime;
    
    /// <summary>
    /// SunRiseDiv control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SunRiseDiv;
    
    /// <summary>
    /// SunSetTime control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label SunSetTime;
    
    /// <summary>
    /// SunSetDiv control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SunSetDiv;
    
    /// <summary>
    /// CurrentSunAngle control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Label CurrentSunAngle;
    
    /// <summary>
    /// SunAngle control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SunAngle;
    
    /// <summary>
    /// BotHouse control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl BotHouse;
    
    /// <summary>
    /// TopPanel control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl TopPanel;
    
    /// <summary>
    /// PlaceHolderWidgets control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderWidgets;
    
    /// <summary>
    /// addNewWidgetBtn control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl addNewWidgetBtn;
    
    /// <summary>
    /// WidgetUpdatePanel control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.UpdatePanel WidgetUpdatePanel;
    
    /// <summary>
    /// popupNew control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.panels_computer_dashboard_dashboardwidgetpopup_ascx popupNew;
    
    /// <summary>
    /// PopupConfig control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.panels_computer_dashboard_dashboardconfig_ascx PopupConfig;
    
    /// <summary>
    /// MainUpdatePanel control.
    /// </summary>
    /// <remarks>
    /// Generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.UpdatePanel MainUpdatePanel;
    
    /// <summary>
    /// Profile property.
    /// </summary>
    /// <remarks>
    /// Auto-generated property.
    /// </remarks>
    protected new global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// ApplicationInstance property.
    /// </summary>
    /// <remarks>
    /// Auto-generated property.
    /// </remarks>
    protected global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    /// <summary>
    /// Master property.
    /// </summary>
    /// <remarks>
    /// Auto-generated property.
    /// </remarks>
    public new global::MasterPages_Bootstrap Master {
        get {
            return ((global::MasterPages_Bootstrap)(base.Master));
        }
    }
}

#pragma warning restore 1591
