/// <summary>
/// Mobile_UserControls_MobileMapPopupShutter class.
/// </summary>
/// <remarks>
/// Auto-generated class.
/// </remarks>
public partial class Mobile_UserControls_MobileMapPopupShutter {
    
    /// <summary>
    /// DivHeight control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivHeight;
    
    /// <summary>
    /// DivShutterHeight control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShutterHeight;
    
    /// <summary>
    /// DivRoundSlider control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivRoundSlider;
    
    /// <summary>
    /// DivLamPos control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLamPos;
    
    /// <summary>
    /// DivShutterLamPosSlider control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShutterLamPosSlider;
    
    /// <summary>
    /// DivShutterLamPosManual control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShutterLamPosManual;
    
    /// <summary>
    /// DivShutterLamPos control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShutterLamPos;
    
    /// <summary>
    /// DivLamPosDownTilt control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLamPosDownTilt;
    
    /// <summary>
    /// DivShutterButtons control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShutterButtons;
    
    /// <summary>
    /// DivShutter control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShutter;
    
    /// <summary>
    /// Profile property.
    /// </summary>
    protected new global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// ApplicationInstance property.
    /// </summary>
    protected new global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
}
