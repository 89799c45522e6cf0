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
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                return global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_assistants_setmeteo_popup_popupmeteo_aspx));
            }
            else {
                return new global::ASP.panels_computer_assistants_setmeteo_popup_popupmeteo_aspx();
            }
        }
    }
}

#pragma warning restore 1591
