#pragma warning disable 1591

public partial class Panels_Computer_Media_Config_ConfigRowSourceControl {
    /// <summary>
    /// ButtonEditSource control.
    /// </summary>
    /// <remarks>
    /// Automatically generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonEditSource;
    
    /// <summary>
    /// ButtonDeleteSource control.
    /// </summary>
    /// <remarks>
    /// Automatically generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonDeleteSource;
    
    /// <summary>
    /// ConfigRowSource control.
    /// </summary>
    /// <remarks>
    /// Automatically generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSource;
    
    /// <summary>
    /// Profile property.
    /// </summary>
    protected new System.Web.Profile.DefaultProfile Profile {
        get {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// ApplicationInstance property.
    /// </summary>
    protected global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
}
