/*
 * Creates instances of the panel configuration page type through a static method. When
 * WebObjectActivatorStandIn.WebObjectActivator is set, the instance comes from its GetService;
 * otherwise it comes from the page's parameterless constructor.
 */
namespace __ASP {
    
    
    /// <summary>
    /// FastObjectFactory class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    internal class FastObjectFactory_app_web_cdftr0j0 {
        
        /// <summary>
        /// The private constructor keeps the class from being instantiated; it only holds the
        /// static creation method.
        /// </summary>
        private FastObjectFactory_app_web_cdftr0j0() {
        }
        
        /// <summary>
        /// Create_ASP_panels_computer_assistants_paneldata_panelconfig_aspx method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        private static object Create_ASP_panels_computer_assistants_paneldata_panelconfig_aspx() {
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                return global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_assistants_paneldata_panelconfig_aspx));
            }
            else {
                return new global::ASP.panels_computer_assistants_paneldata_panelconfig_aspx();
            }
        }
    }
}
