/*
 * Declares the markup-bound members of the numbered-device control: an image, header and info
 * elements, the text box where the user types a device number, and the config button. Profile and
 * ApplicationInstance return the current Context's profile and application instance, cast to their
 * concrete types.
 */
namespace UserControls.ZeroConfig {
    public partial class UserControls_ZeroConfig_NewNumberedDeviceControl {
        
        protected global::System.Web.UI.WebControls.Image ImagePic;
        
        protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivHeader;
        
        protected global::System.Web.UI.WebControls.TextBox TextBoxDeviceNumber;
        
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
