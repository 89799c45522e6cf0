/// <summary>
/// Renders one configuration row for a user right. On every page load it resolves the right from
/// UserRightName if no UserRight object was assigned. It then fills the row's title and subtitle
/// from the explicit Title and Subtitle values, falling back to the right's short and long
/// descriptions. Finally it hands the same right to the embedded security level control.
/// </summary>
public class UserControls_Config_ConfigRowSecurityLevelControl : System.Web.UI.UserControl {
    
    /// <summary>
    /// Receives the resolved right at the end of BindControls, so it never sees an unresolved
    /// value.
    /// </summary>
    protected ASP.usercontrols_config_securitylevelcontrol_ascx SecurityLevelControl;
    
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRow;
    
    private UserRight userRight;
    
    private string userRightName;
    
    private string title;
    
    private string subtitle;
    
    protected void Page_Load(object sender, System.EventArgs e) {
        // This runs on every load, including postbacks, so Title, Subtitle and UserRight values
        // set before load are applied each time.
        this.BindControls();
    }
    
    private void BindControls() {
        // An assigned UserRight takes precedence, and UserRightName is only used for the lookup
        // when UserRight is null.
        if ((this.UserRight == null)) {
            this.UserRight = global::UserRight.Get(this.UserRightName, null);
        }
        // Both null and empty count as unset. For example, Title = "" shows the right's
        // ShortDescription instead.
        this.ConfigRow.Title = (!string.IsNullOrEmpty(this.Title) ? this.Title : this.UserRight.ShortDescription);
        this.ConfigRow.Subtitle = (!string.IsNullOrEmpty(this.Subtitle) ? this.Subtitle : this.UserRight.LongDescription);
        // This is assigned after the lookup, so the child control and this row share one right
        // instance.
        this.SecurityLevelControl.UserRight = this.UserRight;
    }
    
    public UserRight UserRight {
        get {
            return this.userRight;
        }
        set {
            this.userRight = value;
        }
    }
    
    public string UserRightName {
        get {
            return this.userRightName;
        }
        set {
            this.userRightName = value;
        }
    }
    
    public string Title {
        get {
            return this.title;
        }
        set {
            this.title = value;
        }
    }
    
    public string Subtitle {
        get {
            return this.subtitle;
        }
        set {
            this.subtitle = value;
        }
    }
    
    /// <summary>
    /// The cast throws InvalidCastException if the context's profile is of another type.
    /// </summary>
    protected System.Web.Profile.DefaultProfile Profile {
        get {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// The same cast rule applies here to the context's application instance.
    /// </summary>
    protected ASP.global_asax ApplicationInstance {
        get {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
}
namespace ControlFactories {
    using System;
    
    
    /// <summary>
    /// Each method builds a fresh instance of one compiled user control and returns it typed as
    /// object, so callers must cast the result.
    /// </summary>
    internal class ControlFactory {
        
        /// <summary>
        /// The private constructor blocks instances, leaving only the static members usable.
        /// </summary>
        private ControlFactory() {
        }
        
        private static object CreateConfigSubRowTextBoxControl() {
            return new ASP.usercontrols_config_configsubrowtextboxcontrol_ascx();
        }
        
        private static object CreateConfigTabsControl() {
            return new ASP.usercontrols_config_configtabscontrol_ascx();
        }
        
        private static object CreateConfigRowListEntryControl() {
            return new ASP.usercontrols_config_configrowlistentrycontrol_ascx();
        }
        
        private static object CreateConfigRowCustomPrgControl() {
            return new ASP.usercontrols_config_configrowcustomprgcontrol_ascx();
        }
        
        private static object CreateConfigTabVisualisationControl() {
            return new ASP.usercontrols_config_configtabvisualisationcontrol_ascx();
        }
        
        private static object CreateConfigTabCommonControl() {
            return new ASP.usercontrols_config_configtabcommoncontrol_ascx();
        }
        
        private static object CreateConfigRowAddressControl() {
            return new ASP.usercontrols_config_configrowaddresscontrol_ascx();
        }
        
        private static object CreateConfigRowSecurityLevelControl() {
            return new ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
        }
        
        private static object CreateConfigTabFunctionDescriptionControl() {
            return new ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx();
        }
        
        private static object CreateConfigRowCustomParameterControl() {
            return new ASP.usercontrols_config_configrowcustomparametercontrol_ascx();
        }
        
        private static object CreateKnxConnectionControl() {
            return new ASP.usercontrols_config_knxconnectioncontrol_ascx();
        }
        
        /// <summary>
        /// Each call allocates a new control, and no instance is cached or reused.
        /// </summary>
        private static object CreateConfigRowBoolControl() {
            return new ASP.usercontrols_config_configrowboolcontrol_ascx();
        }
    }
}
