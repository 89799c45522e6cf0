public partial class Panels_Computer_Assistants_Metering_MeteringTriggers : System.Web.UI.UserControl {
    /// <summary>
    /// TopLabel control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected System.Web.UI.WebControls.Label TopLabel;
    /// <summary>
    /// BotLabel control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected System.Web.UI.WebControls.Label BotLabel;
    /// <summary>
    /// addTriggerButton control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Button addTriggerButton;
    
    /// <summary>
    /// PlaceHolderTriggers control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTriggers;
    /// <summary>
    /// Gets the HttpApplication instance for the current control.
    /// </summary>
    /// <value>An <see cref="T:System.Web.HttpApplication" /> instance, or null if not available.</value>
    protected ASP.global_asax ApplicationInstance {
        // The cast throws InvalidCastException if the running application instance is not the
        // global_asax type.
        get {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    /// <summary>
    /// Gets the ProfileBase instance for the current control.
    /// </summary>
    /// <value>A <see cref="T:System.Web.Profile.DefaultProfile" /> instance, or null if not available.</value>
    protected global::System.Web.Profile.DefaultProfile Profile {
        // Returns null when profiles are not available for the request.
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
}
