/*
 * Builds the fixed child tree of the program-list control: at framework initialization it creates
 * a PlaceHolder, stores it in the inherited PlaceHolder field that the base class fills with
 * program rows, and appends a line break. The constructor only records the control's app-relative
 * path.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    public class usercontrols_config_configrowcustomprgscontrol_ascx : global::UserControls_Config_ConfigRowCustomPrgsControl {
        private static bool @__initialized;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_config_configrowcustomprgscontrol_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx";
            // The flag is static, so only the first instance in the application domain sets it;
            // nothing in this class reads it.
            if ((global::ASP.usercontrols_config_configrowcustomprgscontrol_ascx.@__initialized == false)) {
                global::ASP.usercontrols_config_configrowcustomprgscontrol_ascx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            // The activator is cast directly, so it must be null or implement IServiceProvider;
            // when it is null, the else branch builds the PlaceHolder with plain construction.
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            // Storing it in the inherited field lets the base class add rows to this exact
            // container in Page_Load and walk it in Save.
            this.PlaceHolder = @__ctrl;
            @__ctrl.ID = "PlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.usercontrols_config_configrowcustomprgscontrol_ascx @__ctrl) {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1 = this.@__BuildControlPlaceHolder();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // The tree is built during initialization, so PlaceHolder already exists when the base
            // class's Page_Load uses it.
            this.@__BuildControlTree(this);
        }
    }
}
