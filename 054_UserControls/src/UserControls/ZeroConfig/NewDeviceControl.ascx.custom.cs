/*
 * Declares the markup-bound members of the new-device control: an image, four generic HTML
 * elements that the code-behind fills with text, and a button control that opens configuration. It
 * also exposes the request's profile and application instance as strongly typed properties, each
 * obtained by casting the value held on the current Context.
 */
namespace UserControls.ZeroConfig {
    public partial class UserControls_ZeroConfig_NewDeviceControl {
        
        protected global::System.Web.UI.WebControls.Image ImagePic;
        
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivHeader;
        
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivTitle;
        
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivFooter;
        
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivInfo;
        
        protected global::ASP.usercontrols_button_ascx ButtonConfig;
        
        /// <summary>
        /// Profile property.
        /// </summary>
        protected global::System.Web.Profile.DefaultProfile Profile {
            get {
                return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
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
}
