/*
 * Creates this application's master page instances by type. Each of the eight Create methods asks
 * HttpRuntime.WebObjectActivator for the instance when one is registered, which lets a dependency
 * injection container build it and supply its dependencies. When no activator is registered, the
 * method calls the parameterless constructor. Every method returns object, so the caller casts the
 * result to the master page type it expects.
 */
namespace __ASP {
    using System;
    using System.Web;
    using System.Web.DynamicData;
    using System.Xml.XPath;
    using System.Web.Caching;
    using System.Data.SqlClient;
    using System.Web.UI;
    using System.Security.Cryptography;

    internal class FastObjectFactory_app_web_nvilujh2 {
        /// <summary>
        /// Private and empty, so the class cannot be instantiated and is used only through its
        /// static methods.
        /// </summary>
        private FastObjectFactory_app_web_nvilujh2() {
        }
        
        /// <summary>
        /// When an activator is registered, its result is returned as is. If the activator returns
        /// null for this type, the method returns null and does not fall back to the constructor.
        /// </summary>
        private static object Create_ASP_masterpages_mobile_master() {
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::System.Web.HttpRuntime.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                return @__serviceProvider.GetService(typeof(global::ASP.masterpages_mobile_master));
            }
            else {
                return new global::ASP.masterpages_mobile_master();
            }
        }
        
        private static object Create_ASP_masterpages_empty_master() {
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::System.Web.HttpRuntime.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                return @__serviceProvider.GetService(typeof(global::ASP.masterpages_empty_master));
            }
            else {
                return new global::ASP.masterpages_empty_master();
            }
        }
        
        private static object Create_ASP_masterpages_popupmap_master() {
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::System.Web.HttpRuntime.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                return @__serviceProvider.GetService(typeof(global::ASP.masterpages_popupmap_master));
            }
            else {
                return new global::ASP.masterpages_popupmap_master();
            }
        }
        
        private static object Create_ASP_masterpages_bootstrap_master() {
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::System.Web.HttpRuntime.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                return @__serviceProvider.GetService(typeof(global::ASP.masterpages_bootstrap_master));
            }
            else {
                return new global::ASP.masterpages_bootstrap_master();
            }
        }
        
        private static object Create_ASP_masterpages_popupmain_master() {
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::System.Web.HttpRuntime.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                return @__serviceProvider.GetService(typeof(global::ASP.masterpages_popupmain_master));
            }
            else {
                return new global::ASP.masterpages_popupmain_master();
            }
        }
        
        /// <summary>
        /// Produces the popup media master built in masterpages_popupmedia_master; its constructor
        /// registers the "head" and "content" placeholders.
        /// </summary>
        private static object Create_ASP_masterpages_popupmedia_master() {
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::System.Web.HttpRuntime.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                return @__serviceProvider.GetService(typeof(global::ASP.masterpages_popupmedia_master));
            }
            else {
                return new global::ASP.masterpages_popupmedia_master();
            }
        }
        
        /// <summary>
        /// Produces the configuration master type. Settings on it only reach ConfigTabs if the
        /// content page sets them before Page_Load.
        /// </summary>
        private static object Create_ASP_masterpages_config_master() {
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::System.Web.HttpRuntime.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                return @__serviceProvider.GetService(typeof(global::ASP.masterpages_config_master));
            }
            else {
                return new global::ASP.masterpages_config_master();
            }
        }
        
        private static object Create_ASP_masterpages_popupmap2_master() {
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::System.Web.HttpRuntime.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                return @__serviceProvider.GetService(typeof(global::ASP.masterpages_popupmap2_master));
            }
            else {
                return new global::ASP.masterpages_popupmap2_master();
            }
        }
    }
}
