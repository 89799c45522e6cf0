/*
 * Builds the fixed child controls of a configuration user control and hands them to its base
 * class. The whole tree is one nested tab control whose content template wraps a top placeholder,
 * a positions label and a bottom placeholder in a small Courier-styled div. FrameworkInitialize
 * drives the build: it first passes a string resource, shared by all instances and read once, to
 * the base, then assembles the tree. Each child is taken from the WebObjectActivatorStandIn
 * service provider when one is set, otherwise it is constructed directly. Each child is stored in
 * its base-class field before its properties are set.
 */
namespace ASP {
    using System;
    using System.Globalization;
    using System.Resources;
    using System.Runtime.CompilerServices;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Configuration;
    using System.Web.SessionState;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// Derives from UserControls_Config_ConfigTabPosition, which declares the PlaceHolderTop,
    /// LabelPositions, PlaceHolderBottom and ConfigTabPosition fields filled in here.
    /// </summary>
    public class usercontrols_config_configtabpositioncontrol_ascx : global::UserControls_Config_ConfigTabPosition {
        
        /// <summary>
        /// Static flag shared by every instance so that the string resource is read only by the
        /// first constructor call.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Static cache of the string resource returned by ReadStringResource, later passed to
        /// SetStringResourcePointer for each instance.
        /// </summary>
        private static object @__stringResource;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_config_configtabpositioncontrol_ascx() {
            // Sets the app-relative path that identifies this control's markup for the ASP.NET
            // runtime.
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigTabPositionControl.ascx";
            // Only the first instance reads the resource; later instances reuse the cached object.
            if ((global::ASP.usercontrols_config_configtabpositioncontrol_ascx.@__initialized == false)) {
                global::ASP.usercontrols_config_configtabpositioncontrol_ascx.@__stringResource = this.@ReadStringResource();
                global::ASP.usercontrols_config_configtabpositioncontrol_ascx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderTop() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            // When the activator provides a service provider, it decides which PlaceHolder
            // instance is used; otherwise a plain one is created.
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            // Storing the control in the base-class field first makes it reachable from the
            // base-class code under the name PlaceHolderTop.
            this.@PlaceHolderTop = @__ctrl;
#line 15 "/UserControls/Config/ConfigTabPositionControl.ascx"
            // Ties the placeholder to this control so that relative paths and resource lookups
            // resolve against it.
            @__ctrl.TemplateControl = this;
            
#line default
#line hidden
            
#line 15 "/UserControls/Config/ConfigTabPositionControl.ascx"
            @__ctrl.ID = "PlaceHolderTop";
            
#line default
#line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelPositions() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.@LabelPositions = @__ctrl;
#line 16 "/UserControls/Config/ConfigTabPositionControl.ascx"
            @__ctrl.TemplateControl = this;
            
#line default
#line hidden
#line 16 "/UserControls/Config/ConfigTabPositionControl.ascx"
            // Applies the page theme's stylesheet skin to the label, which needs the Page to be
            // known at this point.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
#line default
#line hidden
            
#line 16 "/UserControls/Config/ConfigTabPositionControl.ascx"
            @__ctrl.ID = "LabelPositions";
            
#line default
#line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderBottom() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.@PlaceHolderBottom = @__ctrl;
#line 17 "/UserControls/Config/ConfigTabPositionControl.ascx"
            @__ctrl.TemplateControl = this;
            
#line default
#line hidden
            
#line 17 "/UserControls/Config/ConfigTabPositionControl.ascx"
            @__ctrl.ID = "PlaceHolderBottom";
            
#line default
#line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the nested tab's Content, called with the container whenever the
        /// template is instantiated. The order of AddParsedSubObject calls sets the render order:
        /// opening div, top placeholder, label, bottom placeholder, closing div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
#line 10 "/UserControls/Config/ConfigTabPositionControl.ascx"
            // Literal markup that opens the div in which the three controls render.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div style=\"font-size: small;font-family:Courier New\">\r\n"+
                        "            "));
            
#line default
#line hidden
            
#line 11 "/UserControls/Config/ConfigTabPositionControl.ascx"
            // Building the placeholder also stores it in PlaceHolderTop, so the field is set each
            // time the template runs.
            System.Web.UI.WebControls.PlaceHolder @__ctrl1 = this.@__BuildControlPlaceHolderTop();
            
#line default
#line hidden
            
#line 11 "/UserControls/Config/ConfigTabPositionControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl1);
            
#line default
#line hidden
            
#line 11 "/UserControls/Config/ConfigTabPositionControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
#line default
#line hidden
            
#line 12 "/UserControls/Config/ConfigTabPositionControl.ascx"
            // Also stores the label in LabelPositions before it is added between the two
            // placeholders.
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControlLabelPositions();
            
#line default
#line hidden
            
#line 12 "/UserControls/Config/ConfigTabPositionControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl2);
            
#line default
#line hidden
            
#line 12 "/UserControls/Config/ConfigTabPositionControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
#line default
#line hidden
            
#line 13 "/UserControls/Config/ConfigTabPositionControl.ascx"
            // Also stores the placeholder in PlaceHolderBottom.
            System.Web.UI.WebControls.PlaceHolder @__ctrl3 = this.@__BuildControlPlaceHolderBottom();
            
#line default
#line hidden
            
#line 13 "/UserControls/Config/ConfigTabPositionControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl3);
            
#line default
#line hidden
            
#line 13 "/UserControls/Config/ConfigTabPositionControl.ascx"
            // Closes the div opened by the first literal.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    "));
            
#line default
#line hidden
        }
        
        /// <summary>
        /// Creates the nested tab control, points its Content at the template above, and sets its
        /// refresh button flag and its tab and title texts from the global "Resource" resources in
        /// the current culture.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabPosition() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            // Stored in the base-class field ConfigTabPosition before it is configured.
            this.@ConfigTabPosition = @__ctrl;
#line 9 "/UserControls/Config/ConfigTabPositionControl.ascx"
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            
#line default
#line hidden
#line 9 "/UserControls/Config/ConfigTabPositionControl.ascx"
            // Initializes the nested control as a user control of this page so that it runs its
            // own framework initialization before its properties are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            
#line default
#line hidden
            
#line 9 "/UserControls/Config/ConfigTabPositionControl.ascx"
            // The ID names the nested control among this control's children for FindControl and
            // client IDs.
            @__ctrl.ID = "ConfigTabPosition";
            
#line default
#line hidden
            
#line 9 "/UserControls/Config/ConfigTabPositionControl.ascx"
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).ShowRefreshButton = true;
            
#line default
#line hidden
            
#line 9 "/UserControls/Config/ConfigTabPositionControl.ascx"
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Tab = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_POSITION_TAB"), global::System.Globalization.CultureInfo.CurrentCulture);
            
#line default
#line hidden
            
#line 9 "/UserControls/Config/ConfigTabPositionControl.ascx"
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_POSITION_SETINGS"), global::System.Globalization.CultureInfo.CurrentCulture);
            
#line default
#line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.usercontrols_config_configtabpositioncontrol_ascx @__ctrl) {
            // The nested tab is fully configured before it is attached as this control's only
            // child.
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl1 = this.@__BuildControlConfigTabPosition();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
#line 9 "/UserControls/Config/ConfigTabPositionControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl1);
            
#line default
#line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Passes the cached string resource to the base before the tree is built, with an
            // offset of 0.
            this.@SetStringResourcePointer(global::ASP.usercontrols_config_configtabpositioncontrol_ascx.@__stringResource, 0);
            // Builds the child tree on this same instance, so the base-class fields are set once
            // initialization finishes.
            this.@__BuildControlTree(this);
        }
    }
}
