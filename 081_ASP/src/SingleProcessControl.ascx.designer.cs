public partial class Panels_Computer_Assistants_ProcessControl_SingleProcessControl : System.Web.UI.UserControl {
    
    protected global::ASP.usercontrols_config_applicationstartstopcontrol_ascx AppStartStop;
    
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRow;
    
    /// <summary>
    /// Casts the context profile; this throws if profiles are configured with a different type.
    /// </summary>
    protected new global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// Throws InvalidCastException if the running application object is not the site's global_asax.
    /// </summary>
    protected global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
}
