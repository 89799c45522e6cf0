/*
 * Builds the single-process panel's control tree: FrameworkInitialize calls __BuildControlTree,
 * which adds a ConfigRow control as the panel's only child. ConfigRow's Content template, when
 * instantiated, adds an AppStartStop control between two whitespace literals. Each child is taken
 * from WebObjectActivatorStandIn.WebObjectActivator when that is set, otherwise constructed with
 * new, and stored in the ConfigRow and AppStartStop fields of the partial class. Initial property
 * values come from markup and global resources, and Page_Init in the code-behind later overwrites
 * them. A separate factory creates the panel itself by the same activator-or-new rule.
 */
namespace ASP {
    using System;
    using System.Security.Principal;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Compilation;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.Profile;
    using System.Web.Routing;
    using System.Web.Handlers;
    using System.Web.SessionState;
    using System.Diagnostics;
    using System.CodeDom.Compiler;

    public class panels_computer_assistants_processcontrol_singleprocesscontrol_ascx : global::Panels_Computer_Assistants_ProcessControl_SingleProcessControl {
        
        private static bool __initialized;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_processcontrol_singleprocesscontrol_ascx() {
            // The control's virtual path is its .ascx location, which ASP.NET uses to resolve
            // app-relative URLs inside it.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/ProcessControl/SingleProcessControl.ascx";
            if ((global::ASP.panels_computer_assistants_processcontrol_singleprocesscontrol_ascx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_processcontrol_singleprocesscontrol_ascx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_applicationstartstopcontrol_ascx @__BuildControlAppStartStop() {
            global::ASP.usercontrols_config_applicationstartstopcontrol_ascx @__ctrl;
            // When an activator is registered it supplies the instance; a null activator falls
            // back to plain construction.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_applicationstartstopcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_applicationstartstopcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_applicationstartstopcontrol_ascx();
            }
            this.@AppStartStop = @__ctrl;
            // Binds the child to the hosting page before its ID and properties are assigned.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "AppStartStop";
            // This empty value is a starting point; Page_Init replaces it with Process.EntryName.
            @__ctrl.@ApplicationType = "";
            @__ctrl.@IsAutoPostBackEnabled = false;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.@AddParsedSubObject(new System.Web.UI.LiteralControl(@"
        "));
            // Building AppStartStop here is what assigns the AppStartStop field, so that field
            // stays unset until ConfigRow instantiates this template.
            global::ASP.usercontrols_config_applicationstartstopcontrol_ascx @__ctrl1 = this.@__BuildControlAppStartStop();
            @__parser.@AddParsedSubObject(@__ctrl1);
            @__parser.@AddParsedSubObject(new System.Web.UI.LiteralControl(@"
    "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRow() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.@ConfigRow = @__ctrl;
            // Only a template is stored here; __BuildControl__control2 does not run until
            // ConfigRow instantiates Content.
            @__ctrl.@Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRow";
            // Resource lookups may return null, and Convert.ToString turns null into an empty
            // string; Page_Init later overwrites both values with text built from
            // Process.DisplayName.
            @__ctrl.@Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.@Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_processcontrol_singleprocesscontrol_ascx @__ctrl) {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigRow();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // ConfigRow becomes the panel's sole parsed child, so everything visible sits inside
            // that row.
            @__parser.@AddParsedSubObject(@__ctrl1);
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            // The base initialization runs first, then the tree is built; this all happens before
            // Init, so Page_Init's assignments take effect over the defaults.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
        }
    }
}
namespace __ASP {
    using System;
    
    
    internal class FastObjectFactory_app_web_gt0yi4sa {
        
        private FastObjectFactory_app_web_gt0yi4sa() {
        }
        
        private static object @Create_ASP_panels_computer_assistants_processcontrol_singleprocesscontrol_ascx() {
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                // The activator receives the panel type and can return an instance of its own
                // choosing instead of a new one.
                return global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.panels_computer_assistants_processcontrol_singleprocesscontrol_ascx));
            }
            else {
                return new ASP.panels_computer_assistants_processcontrol_singleprocesscontrol_ascx();
            }
        }
    }
}
