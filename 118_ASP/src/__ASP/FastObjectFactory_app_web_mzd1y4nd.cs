/*
 * Holds one private static factory method that returns a new processors page instance. The
 * instance comes from the WebObjectActivator service provider when one is set and is otherwise
 * built with its parameterless constructor.
 */
namespace __ASP {
    using System;
    
    
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    internal class FastObjectFactory_app_web_mzd1y4nd {
        private FastObjectFactory_app_web_mzd1y4nd() {
        }
        private static object Create_ASP_panels_computer_assistants_processors_processors_aspx() {
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                return @__activator.GetService(typeof(global::ASP.panels_computer_assistants_processors_processors_aspx));
            }
            return new global::ASP.panels_computer_assistants_processors_processors_aspx();
        }
    }
}
