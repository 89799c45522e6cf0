/*
 * Creates instances of four function-wizard user control types through static methods. Each method
 * asks WebObjectActivatorStandIn.WebObjectActivator for the control when that provider is set, and
 * constructs the control directly otherwise.
 */
namespace __ASP {
class FastObjectFactory_app_web_ckxlbbmu {
    /// <summary>
    /// The private constructor blocks instantiation, leaving only the static methods usable.
    /// </summary>
    private FastObjectFactory_app_web_ckxlbbmu() {}
    private static object Create_ASP_usercontrols_functionwizard_returnmenupicker_ascx() {
        // When a provider is set, its GetService result is returned as is, even if that result is
        // null. Direct construction happens only when no provider is set.
        System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
        if (service != null)
            return service.GetService(typeof(ASP.usercontrols_functionwizard_returnmenupicker_ascx));
        return new ASP.usercontrols_functionwizard_returnmenupicker_ascx();
    }
    private static object Create_ASP_usercontrols_functionwizard_removecontrol_ascx() {
        System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
        if (service != null)
            return service.GetService(typeof(ASP.usercontrols_functionwizard_removecontrol_ascx));
        return new ASP.usercontrols_functionwizard_removecontrol_ascx();
    }
    private static object Create_ASP_usercontrols_functionwizard_functionpagecontrol_ascx() {
        System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
        if (service != null)
            return service.GetService(typeof(ASP.usercontrols_functionwizard_functionpagecontrol_ascx));
        return new ASP.usercontrols_functionwizard_functionpagecontrol_ascx();
    }
    private static object Create_ASP_usercontrols_functionwizard_functionpicker_ascx() {
        System.IServiceProvider service = global::WebObjectActivatorStandIn.WebObjectActivator;
        if (service != null)
            return service.GetService(typeof(ASP.usercontrols_functionwizard_functionpicker_ascx));
        return new ASP.usercontrols_functionwizard_functionpicker_ascx();
    }
}
}
