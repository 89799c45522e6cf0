/*
 * Creates instances of the meteo pop-up page type. The instance is taken from WebObjectActivator
 * when one is set; otherwise the page's constructor is called directly. The private constructor
 * keeps the holder class itself from being instantiated.
 */
#pragma warning disable 1591


namespace __ASP {
    
    /// <summary>
    /// FastObjectFactory_app_web_b4s403yw class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    internal class FastObjectFactory_app_web_b4s403yw {
        private FastObjectFactory_app_web_b4s403yw() {
        }
        
        private static object Create_ASP_panels_computer_assistants_setmeteo_popup_popupmeteo_aspx() {
            if (global::WebObjectActivatorStandIn.WebObjectActivator != null) {
                return global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_assistants_setmeteo_popup_popupmeteo_aspx));
            }
            else {
                return new global::ASP.panels_computer_assistants_setmeteo_popup_popupmeteo_aspx();
            }
        }
    }
}

#pragma warning restore 1591
