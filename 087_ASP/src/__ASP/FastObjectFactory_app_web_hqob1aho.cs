/*
 * Creates instances of the five map user control classes, with one private static method per
 * class. Each method reads the shared WebObjectActivator service provider. When it is set, the
 * instance comes from its GetService call for that control type; otherwise the parameterless
 * constructor builds it. The class keeps no state, so calls need no particular order.
 */
namespace __ASP {
    using System;
    using System.Buffers;
    using System.Drawing.Design;
    using System.Runtime.CompilerServices;
    using System.Security.Authentication.ExtendedProtection;
    using System.Security.Principal;
    using System.Timers;
    using System.Transactions;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Configuration;
    using System.Web.DynamicData;
    using System.Web.Handlers;
    using System.Web.Management;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.Routing;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.MobileControls;
    using System.Xml.XPath;
    
    
    internal class FastObjectFactory_app_web_hqob1aho {
        
        /// <summary>
        /// Private and empty, so no instance can be made outside the class; every member is static.
        /// </summary>
        private FastObjectFactory_app_web_hqob1aho() {
        }
        
        private static object Create_ASP_usercontrols_map_mapstandardcontrol_ascx() {
            // Reading the activator once into a local means the null check and the GetService call
            // use the same reference even if the static value changes in between.
            System.IServiceProvider activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((activator != null)) {
                // The result is returned as it is: if the provider has no registration for the
                // type, GetService may return null, and that null reaches the caller with no
                // fallback to the constructor.
                return activator.GetService(typeof(ASP.usercontrols_map_mapstandardcontrol_ascx));
            }
            else {
                // Without an activator, the constructor runs; for the first instance of this type
                // it loads the shared string resource into static fields.
                return new ASP.usercontrols_map_mapstandardcontrol_ascx();
            }
        }
        
        private static object Create_ASP_usercontrols_map_mapswitchcontrol_ascx() {
            System.IServiceProvider activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((activator != null)) {
                return activator.GetService(typeof(ASP.usercontrols_map_mapswitchcontrol_ascx));
            }
            else {
                return new ASP.usercontrols_map_mapswitchcontrol_ascx();
            }
        }
        
        private static object Create_ASP_usercontrols_map_mapsmallcontrol_ascx() {
            System.IServiceProvider activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((activator != null)) {
                return activator.GetService(typeof(ASP.usercontrols_map_mapsmallcontrol_ascx));
            }
            else {
                return new ASP.usercontrols_map_mapsmallcontrol_ascx();
            }
        }
        
        private static object Create_ASP_usercontrols_map_mapcellocontrol_ascx() {
            System.IServiceProvider activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((activator != null)) {
                return activator.GetService(typeof(ASP.usercontrols_map_mapcellocontrol_ascx));
            }
            else {
                return new ASP.usercontrols_map_mapcellocontrol_ascx();
            }
        }
        
        private static object Create_ASP_usercontrols_map_mapdirectorcontrol_ascx() {
            System.IServiceProvider activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((activator != null)) {
                return activator.GetService(typeof(ASP.usercontrols_map_mapdirectorcontrol_ascx));
            }
            else {
                // This is the same fallback as in the other four methods.
                return new ASP.usercontrols_map_mapdirectorcontrol_ascx();
            }
        }
    }
}
