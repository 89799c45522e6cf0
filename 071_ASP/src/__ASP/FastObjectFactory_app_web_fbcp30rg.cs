/*
 * Static factories that return new instances of three control classes from the ASP namespace, each
 * typed as object. Each method casts WebObjectActivatorStandIn.WebObjectActivator to
 * IServiceProvider; if that is non-null it returns the provider's GetService result for the class,
 * otherwise it constructs the class with new.
 */
namespace __ASP {
    using System;
    using System.Diagnostics;
    using System.Resources;
    using System.Runtime;
    using System.Security;
    using System.Security.Authentication;
    using System.Security.Authentication.ExtendedProtection;
    using System.Security.Cryptography;
    using System.Security.Cryptography.X509Certificates;
    using System.Security.Permissions;
    using System.Security.Policy;
    using System.Security.Principal;
    using System.Web;
    using System.Web.Caching;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls.Expressions;

    using Parameters = System.Web.UI.Parameter;
    using System.Web.Script.Serialization;
    using System.Web.Configuration;
    using System.Web.Handlers;
    using System.Web.Hosting;
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    internal class FastObjectFactory_app_web_fbcp30rg {
        
        private FastObjectFactory_app_web_fbcp30rg() {
        }
        
        private static object Create_ASP_panels_computer_assistants_setprocess_popuplinkprocessstep_ascx() {
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                // When the provider is present its GetService result is returned as is, even if
                // null; the method does not fall back to new in that case.
                return @__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_setprocess_popuplinkprocessstep_ascx));
            }
            return new ASP.panels_computer_assistants_setprocess_popuplinkprocessstep_ascx();
        }
        
        private static object Create_ASP_panels_computer_assistants_setprocess_configprocessstep_ascx() {
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                return @__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_setprocess_configprocessstep_ascx));
            }
            return new ASP.panels_computer_assistants_setprocess_configprocessstep_ascx();
        }
        
        /// <summary>
        /// Creates the process control class built in
        /// panels_computer_assistants_setprocess_processcontrol_ascx.cs, whose constructor reads
        /// the shared string resource the first time an instance is made.
        /// </summary>
        private static object Create_ASP_panels_computer_assistants_setprocess_processcontrol_ascx() {
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                return @__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_setprocess_processcontrol_ascx));
            }
            return new ASP.panels_computer_assistants_setprocess_processcontrol_ascx();
        }
    }
}
