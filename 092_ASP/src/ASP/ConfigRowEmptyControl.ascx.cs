/*
 * Renders a table row whose single cell spans three columns and holds one PlaceHolder. The base
 * class can reach that PlaceHolder through the placeHolderContent field. The constructor reads the
 * string resource once per type into static fields. FrameworkInitialize then attaches that
 * resource and builds the children in this order: the opening row markup, the PlaceHolder, then
 * the closing markup.
 */
namespace ASP {
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
using System.Web.UI.HtmlControls;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    public class usercontrols_config_configrowemptycontrol_ascx : UserControls_Config_ConfigRowEmptyControl {
        
        /// <summary>
        /// Shared by every instance. It becomes true after the first constructor has stored the
        /// string resource, so later instances skip ReadStringResource.
        /// </summary>
        private static bool __initialized;

        private static object __stringResource;

        [System.Diagnostics.DebuggerNonUserCode()]
        public usercontrols_config_configrowemptycontrol_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigRowEmptyControl.ascx";
            if ((global::ASP.usercontrols_config_configrowemptycontrol_ascx.__initialized == false)) {
                global::ASP.usercontrols_config_configrowemptycontrol_ascx.__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_config_configrowemptycontrol_ascx.__initialized = true;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlplaceHolderContent() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            // When an activator is registered, the PlaceHolder comes from its GetService and is
            // cast; otherwise it is created with new.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            // The PlaceHolder is stored in the base-class field before being returned, so that
            // field and the control tree hold the same instance.
            this.placeHolderContent = @__ctrl;
            @__ctrl.ID = "placeHolderContent";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(usercontrols_config_configrowemptycontrol_ascx __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<tr>\r\n    <td colspan=\"3\">\r\n        "));
            // The PlaceHolder sits between the two literals, so anything added to it renders
            // inside the td element.
            System.Web.UI.WebControls.PlaceHolder __ctrl1 = this.__BuildControlplaceHolderContent();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </td>\r\n</tr>\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.usercontrols_config_configrowemptycontrol_ascx.__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
