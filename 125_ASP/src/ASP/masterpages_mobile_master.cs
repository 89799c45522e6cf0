/*
 * Builds the server control tree of a master page for mobile browsers and lets content pages fill
 * its two regions. FrameworkInitialize points the master at a string resource held in static
 * fields, then calls __BuildControlTree. That method nests the head, the body and the form by
 * calling one builder per control; each builder creates its control, sets properties and
 * attributes, and returns it to a parent that adds children in markup order. The head carries
 * viewport and home-screen meta tags, icons, startup images and stylesheets. The form carries a
 * ScriptManager with fifteen script references, menu and logout blocks, a debug span, two hidden
 * fields, the main placeholder and a welcome overlay with its own render method.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    using System.Web.Profile;
    using System.Diagnostics;
    using System.Data.SqlClient;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Web.Security;
    using System.Security.Principal;
    using System.Web.UI.MobileControls;
    
    
    #line 1 "/MasterPages/Mobile.master"
    /// <summary>
    /// Derives from MasterPages_Mobile, whose members receive the controls built here (head,
    /// MainForm, ButtonLogout, ContentPlaceHolder and the others assigned in the builders). Its
    /// handlers ButtonLogoutClicked and ButtonContinue_OnClick are wired to the two buttons. Apart
    /// from the two template properties, every member of this class builds, fills or renders part
    /// of the tree.
    /// </summary>
    public class masterpages_mobile_master : global::MasterPages_Mobile {
        /// <summary>
        /// Holds the template a content page supplies for the head region. __BuildControlhead sets
        /// it from ContentTemplates; it stays null when no content page fills that region, and then
        /// the head placeholder receives no children at all.
        /// </summary>
        private System.Web.UI.ITemplate __Template_head;                
        /// <summary>
        /// Holds the content page's template for the main region; __BuildControlContentPlaceHolder
        /// fills it and falls back to a literal of its own when it stays null.
        /// </summary>
        private System.Web.UI.ITemplate __Template_ContentPlaceHolder;
        
        /// <summary>
        /// Set once the first instance has read the string resource, so later constructions of this
        /// class skip the read and reuse the value in __stringResource. Being static, it keeps its
        /// value for the life of the application domain, not just one request.
        /// </summary>
        private static bool __initialized;

        /// <summary>
        /// The string resource returned by ReadStringResource, shared by every instance and handed
        /// to SetStringResourcePointer in FrameworkInitialize. The two resource-based literals in
        /// MainForm and the overlay's render method read slices of it by offset and length, so it
        /// has to be loaded before the tree is built.
        /// </summary>
        private static object __stringResource;
        
        /// <summary>
        /// Sets the master's virtual path, loads the shared string resource on first use and
        /// declares the two regions content pages may target. A constructor finishes before any
        /// instance method can run, so the static resource is ready when FrameworkInitialize later
        /// sets the pointer and builds the tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public masterpages_mobile_master() {
            // The tilde stands for the application root; the framework uses this app-relative path
            // to locate the master and as the base for resolving relative URLs in it.
            this.AppRelativeVirtualPath = "~/MasterPages/Mobile.master";
            // The read happens only while the flag is false. The resource is stored before the
            // flag is set, so an instance that finds the flag already true gets a value that has
            // been stored.
            if ((global::ASP.masterpages_mobile_master.__initialized == false)) {
              // ReadStringResource returns the markup text block attached to this type; offsets
              // such as 0, 1815 and 2115 used further down index into this block.
              global::ASP.masterpages_mobile_master.__stringResource = this.ReadStringResource();
              global::ASP.masterpages_mobile_master.__initialized = true;
            }
            // Declares the regions that content pages may fill. A Content control whose
            // ContentPlaceHolderID matches neither of these names makes the master page raise an
            // error when the content templates are applied, so renaming a placeholder means
            // changing its ID, this list and the content pages together.
            this.ContentPlaceHolders.Add("head");
            this.ContentPlaceHolders.Add("contentplaceholder");
        }
        
        /// <summary>
        /// Exposes the head template stored by __BuildControlhead. TemplateInstance.Single marks
        /// the template as instantiated at most once, so controls inside it can be reached as
        /// single members rather than as per-item copies; the container type is declared as
        /// MasterPage.
        /// </summary>
        [System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single)]
        [System.Web.UI.TemplateContainer(typeof(System.Web.UI.MasterPage))]
        public virtual System.Web.UI.ITemplate Template_head {
            get {
                return this.__Template_head;
            }
            set {
                this.__Template_head = value;
            }
        }
        
        /// <summary>
        /// Same contract as Template_head, for the main region: the value is whatever
        /// __BuildControlContentPlaceHolder took from ContentTemplates, and instantiation happens
        /// at most once.
        /// </summary>
        [System.Web.UI.TemplateContainer(typeof(System.Web.UI.MasterPage))]
        [System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single)]
        public virtual System.Web.UI.ITemplate Template_ContentPlaceHolder {
            get {
                return this.__Template_ContentPlaceHolder;
            }
            set {
                this.__Template_ContentPlaceHolder = value;
            }
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the viewport meta tag. The builders here that consult a service provider all
        /// take the same steps: read WebObjectActivator, ask it for an instance of the control
        /// type, and fall back to the parameterless constructor only when the activator itself is
        /// null. If an activator is set but returns null for the type, the first property
        /// assignment throws NullReferenceException; an object of another type fails the cast with
        /// InvalidCastException.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlMeta __BuildControl__control3() {
            global::System.Web.UI.HtmlControls.HtmlMeta @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlMeta)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlMeta))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlMeta();
            }

            #line default
            #line hidden
            
            #line 11 "/MasterPages/Mobile.master"
            // Name and Content render as the name and content attributes of a single meta element.
            @__ctrl.Name = "viewport";
            
            #line default
            #line hidden
            
            #line 11 "/MasterPages/Mobile.master"
            // Sets the layout width to the device width and fixes the scale at exactly 1.0
            // (initial, maximum and minimum all 1.0) with user-scalable=no, which turns off pinch
            // zoom in browsers that honour these keys. The minimal-ui key is sent as written;
            // browsers that don't know it skip it.
            @__ctrl.Content = "width=device-width, initial-scale=1.0, maximum-scale=1.0, minimum-scale=1.0, user-" +
                "scalable=no, minimal-ui";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the meta tag that, with content yes, lets iOS browsers open the page full
        /// screen, without browser chrome, when it is started from a home-screen icon.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlMeta __BuildControl__control4() {
            global::System.Web.UI.HtmlControls.HtmlMeta @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlMeta)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlMeta))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlMeta();
            }

            #line default
            #line hidden
            
            #line 12 "/MasterPages/Mobile.master"
            @__ctrl.Name = "apple-mobile-web-app-capable";
            
            #line default
            #line hidden
            
            #line 12 "/MasterPages/Mobile.master"
            @__ctrl.Content = "yes";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Sets the status bar style for those home-screen launches; black-translucent lets page
        /// content reach under the status bar, so elements fixed to the top of the page can sit
        /// beneath it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlMeta __BuildControl__control5() {
            global::System.Web.UI.HtmlControls.HtmlMeta @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlMeta)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlMeta))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlMeta();
            }

            #line default
            #line hidden
            
            #line 13 "/MasterPages/Mobile.master"
            @__ctrl.Name = "apple-mobile-web-app-status-bar-style";
            
            #line default
            #line hidden
            
            #line 13 "/MasterPages/Mobile.master"
            @__ctrl.Content = "black-translucent";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Sets the label shown under the home-screen icon. It holds the same text as the title
        /// element built by __BuildControl__control20, so changing one without the other gives the
        /// icon and the browser tab different names.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlMeta __BuildControl__control6() {
            global::System.Web.UI.HtmlControls.HtmlMeta @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlMeta)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlMeta))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlMeta();
            }

            #line default
            #line hidden
            
            #line 14 "/MasterPages/Mobile.master"
            @__ctrl.Name = "apple-mobile-web-app-title";
            
            #line default
            #line hidden
            
            #line 14 "/MasterPages/Mobile.master"
            @__ctrl.Content = "altaVio Mobile";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the PNG favicon link. rel goes through IAttributeAccessor because HtmlLink has
        /// no property for it. The tilde in Href is resolved to a client URL when the link renders,
        /// so for a request to /app/mobile/Home.aspx it becomes ../favicon.png?new. The query
        /// suffix is part of the URL, so browser caches treat it as a different resource from the
        /// same file without the suffix.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control7() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 15 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "icon");
            
            #line default
            #line hidden
            
            #line 15 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/favicon.png?new";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the ICO favicon link with rel shortcut icon and type image/x-icon. The head
        /// keeps both favicon links, and browsers pick among icon links by their own rules, so
        /// changing only one of the two files may leave some browsers showing the old icon.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control8() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 16 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "shortcut icon");
            
            #line default
            #line hidden
            
            #line 16 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/favicon.ico?new";
            
            #line default
            #line hidden
            
            #line 16 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "image/x-icon");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the precomposed home-screen icon link. Unlike the four sized links that follow,
        /// it has no sizes attribute, and it points at the same 72 file as the 72x72 link;
        /// replacing that image changes both links.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control9() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 17 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/Theme/Apple/Apple_Touch_Icons_72.jpg";
            
            #line default
            #line hidden
            
            #line 17 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "apple-touch-icon-precomposed");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the first of four sized home-screen icon links, at 57, 72, 114 and 144 pixels
        /// square, built here and in the next three methods. Each pairs a file whose name ends in
        /// its edge length with a matching sizes value, so a replaced image should keep the size
        /// stated in its link or the device scales it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control10() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 18 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/Theme/Apple/Apple_Touch_Icons_57.jpg";
            
            #line default
            #line hidden
            
            #line 18 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("sizes", "57x57");
            
            #line default
            #line hidden
            
            #line 18 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "apple-touch-icon");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// The 72x72 link; its file is shared with the unsized precomposed link in
        /// __BuildControl__control9.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control11() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 19 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/Theme/Apple/Apple_Touch_Icons_72.jpg";
            
            #line default
            #line hidden
            
            #line 19 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("sizes", "72x72");
            
            #line default
            #line hidden
            
            #line 19 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "apple-touch-icon");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// The 114x114 link; 114 is twice 57, just as 144 in the next link is twice 72.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control12() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 20 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/Theme/Apple/Apple_Touch_Icons_114.jpg";
            
            #line default
            #line hidden
            
            #line 20 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("sizes", "114x114");
            
            #line default
            #line hidden
            
            #line 20 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "apple-touch-icon");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// The 144x144 link, the largest of the four sized icons and the last icon link before the
        /// startup images.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control13() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 21 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/Theme/Apple/Apple_Touch_Icons_144.jpg";
            
            #line default
            #line hidden
            
            #line 21 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("sizes", "144x144");
            
            #line default
            #line hidden
            
            #line 21 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "apple-touch-icon");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the first of six startup-image links, each chosen by the device through its
        /// media attribute. This one matches any device 320 CSS pixels wide; the next one adds a
        /// pixel ratio of 2, which calls for an image twice as large in each direction (320x460
        /// against 640x920).
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control14() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 22 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/Theme/Apple/Apple_Touch_Icons_320x460.jpg";
            
            #line default
            #line hidden
            
            #line 22 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("media", "(device-width: 320px)");
            
            #line default
            #line hidden
            
            #line 22 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "apple-touch-startup-image");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Device width 320 at pixel ratio 2: the 320x460 layout doubled gives the 640x920 file. A
        /// device that matches this query also matches the plain 320 query above, and which of the
        /// two it uses is left to the browser.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control15() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 23 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/Theme/Apple/Apple_Touch_Icons_640x920.jpg";
            
            #line default
            #line hidden
            
            #line 23 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("media", "(device-width: 320px) and (-webkit-device-pixel-ratio: 2)");
            
            #line default
            #line hidden
            
            #line 23 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "apple-touch-startup-image");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Device width 768 in portrait orientation selects the 768x1004 file; the landscape link
        /// that follows uses 748x1024.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control16() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 24 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/Theme/Apple/Apple_Touch_Icons_768x1004.jpg";
            
            #line default
            #line hidden
            
            #line 24 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("media", "(device-width: 768px) and (orientation: portrait)");
            
            #line default
            #line hidden
            
            #line 24 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "apple-touch-startup-image");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Device width 768 in landscape orientation selects the 748x1024 file.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control17() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 25 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/Theme/Apple/Apple_Touch_Icons_748x1024.jpg";
            
            #line default
            #line hidden
            
            #line 25 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("media", "(device-width: 768px) and (orientation: landscape)");
            
            #line default
            #line hidden
            
            #line 25 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "apple-touch-startup-image");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Device width 1536 in portrait at pixel ratio 2. The file is exactly twice the 768
        /// portrait image: 768 x 2 = 1536 and 1004 x 2 = 2008.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control18() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 26 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/Theme/Apple/Apple_Touch_Icons_1536x2008.jpg";
            
            #line default
            #line hidden
            
            #line 26 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("media", "(device-width: 1536px) and (orientation: portrait) and (-webkit-device-pixel-rat" +
                    "io: 2)");
            
            #line default
            #line hidden
            
            #line 26 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "apple-touch-startup-image");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Landscape counterpart of the previous link, again twice the 768 image: 748 x 2 = 1496
        /// and 1024 x 2 = 2048. The media string has two spaces after 1536px, which CSS media query
        /// parsing accepts like one.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control19() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 27 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/Theme/Apple/Apple_Touch_Icons_1496x2048.jpg";
            
            #line default
            #line hidden
            
            #line 27 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("media", "(device-width: 1536px)  and (orientation: landscape) and (-webkit-device-pixel" +
                    "-ratio: 2)");
            
            #line default
            #line hidden
            
            #line 27 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "apple-touch-startup-image");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the title element. Its text goes in as a LiteralControl child through
        /// IParserAccessor, the same path the page parser uses for child markup, so HtmlTitle
        /// renders it between its tags.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTitle __BuildControl__control20() {
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlTitle)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTitle();
            }

            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            
            #line 30 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("altaVio Mobile"));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Builds the first of ten stylesheet links added to the head after the title. CSS gives
        /// later sheets precedence over earlier ones for rules of equal specificity, so this
        /// scrollbar sheet, placed first, can be overridden by any sheet further down the list, and
        /// reordering these builders or their calls changes which rules win.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control21() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 33 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 33 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 33 "/MasterPages/Mobile.master"
            // Every stylesheet Href here carries the same query suffix. Because it is part of the
            // URL, changing it in all ten links makes browsers fetch new copies instead of reusing
            // cached ones; changing it in only some refreshes only those.
            @__ctrl.Href = "~/mobile/css/jquery.mCustomScrollbar.min.css?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Icon font sheet; its classes are used by markup in content pages and by the resource
        /// text, neither of which is checked here, so removing it breaks only at render time in the
        /// browser.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control22() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 34 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 34 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 34 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/mobile/css/font-awesome.min.css?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Main mobile stylesheet, loaded after the two library sheets so its rules win ties
        /// against them.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control23() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 35 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 35 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 35 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/mobile/css/mobile-style.css?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Map styles, placed after the main mobile sheet and before the adjustment sheet.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control24() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 36 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 36 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 36 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/mobile/css/mobile-maps.css?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Comes after both the main mobile sheet and the map sheet, so its rules win ties against
        /// both.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control25() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 37 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 37 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 37 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/mobile/css/Mobile_Adjustment.css?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// The first of four sheets taken from the shared /css folder rather than /mobile/css, so
        /// they load after, and can override, every mobile-specific sheet above.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control26() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 38 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 38 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 38 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/css/altavio-newbutton.css?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Font sheet from the shared folder.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control27() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 39 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 39 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 39 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/css/altavio-fonts.css?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Icon sheet from the shared folder. The logout block's literal markup uses an i element
        /// with class tmi-arrow-out, which depends on an icon sheet being loaded.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control28() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 40 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 40 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 40 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/css/altavio-icons.css?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Weather icon sheet, the only other minified library sheet besides the two at the top of
        /// the list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control29() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 41 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 41 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 41 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/css/weather-icons.min.css?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Last of the ten stylesheets; only the head placeholder and a closing literal follow it
        /// in the head.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control30() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }

            #line default
            #line hidden
            
            #line 42 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 42 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 42 "/MasterPages/Mobile.master"
            @__ctrl.Href = "~/css/bootstrap/bootstrap.addon.css?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the head placeholder, stores it in the base class's head member and fills it
        /// from the content page's head template when there is one. The template is read from
        /// ContentTemplates while the tree is built, so a content page's head controls exist inside
        /// the placeholder before the head is attached to the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ContentPlaceHolder __BuildControlhead() {
            global::System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ContentPlaceHolder)(@__serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ContentPlaceHolder();
            }

            #line default
            #line hidden
            
            #line 45 "/MasterPages/Mobile.master"
             // The member is assigned first, so base class code can reach the placeholder through
             // head as soon as the tree has been built, whatever ends up inside it.
             head = @__ctrl;

            
            #line default
            #line hidden
            
            #line 46 "/MasterPages/Mobile.master"
            // The ID matches the key used in the ContentTemplates lookup just below and the name
            // registered in the constructor.
            @__ctrl.ID = "head";

            
            #line default
            #line hidden
            
            #line 47 "/MasterPages/Mobile.master"
            // ContentTemplates is null when no content page supplies templates; the check stops
            // the lookup from throwing, and a content page that fills only other regions yields
            // null for this key.
            if ((this.ContentTemplates != null)) {
                this.__Template_head = ((System.Web.UI.ITemplate)(this.ContentTemplates["head"]));
            }

            
            #line default
            #line hidden
            
            #line 48 "/MasterPages/Mobile.master"
            // InstantiateInContentPlaceHolder creates the template's controls inside the
            // placeholder. With no template nothing is added, because this builder has no default
            // content.
            if ((this.__Template_head != null)) {
                this.InstantiateInContentPlaceHolder(@__ctrl, this.__Template_head);
            }

            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Builds the head element and adds its children in markup order: four meta tags, thirteen
        /// icon and startup-image links, the title, a comment literal, ten stylesheets, the head
        /// placeholder and a closing literal. The order of AddParsedSubObject calls is the render
        /// order, so moving a call moves the element in the output. Unlike most builders here, it
        /// creates HtmlHead directly instead of asking the service provider.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlHead __BuildControl__control2() {
            // The tag name head makes the control render a head element. HtmlHead also registers
            // itself as the page's Header during Init, and code elsewhere reaches it through that
            // property.
            System.Web.UI.HtmlControls.HtmlHead @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 10 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlMeta __ctrl3 = this.__BuildControl__control3();

            #line default
            #line hidden
            
            #line 10 "/MasterPages/Mobile.master"
            // Each child comes from its own builder call and is then attached; every builder
            // returns a fresh control, so the head holds one instance per tag and none is shared
            // with another parent.
            @__parser.AddParsedSubObject(__ctrl3);
            
            #line default
            #line hidden
            
            #line 12 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlMeta __ctrl4 = this.__BuildControl__control4();

            #line default
            #line hidden
            
            #line 12 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl4);
            
            #line default
            #line hidden
            
            #line 13 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlMeta __ctrl5 = this.__BuildControl__control5();

            #line default
            #line hidden
            
            #line 13 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl5);
            
            #line default
            #line hidden
            
            #line 14 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlMeta __ctrl6 = this.__BuildControl__control6();

            #line default
            #line hidden
            
            #line 14 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl6);
            
            #line default
            #line hidden
            
            #line 15 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl7 = this.__BuildControl__control7();

            #line default
            #line hidden
            
            #line 15 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl7);
            
            #line default
            #line hidden
            
            #line 16 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl8 = this.__BuildControl__control8();

            #line default
            #line hidden
            
            #line 16 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl8);
            
            #line default
            #line hidden
            
            #line 17 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl9 = this.__BuildControl__control9();

            #line default
            #line hidden
            
            #line 17 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl9);
            
            #line default
            #line hidden
            
            #line 18 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl10 = this.__BuildControl__control10();

            #line default
            #line hidden
            
            #line 18 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl10);
            
            #line default
            #line hidden
            
            #line 19 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl11 = this.__BuildControl__control11();

            #line default
            #line hidden
            
            #line 19 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl11);
            
            #line default
            #line hidden
            
            #line 20 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl12 = this.__BuildControl__control12();

            #line default
            #line hidden
            
            #line 20 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl12);
            
            #line default
            #line hidden
            
            #line 21 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl13 = this.__BuildControl__control13();

            #line default
            #line hidden
            
            #line 21 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl13);
            
            #line default
            #line hidden
            
            #line 22 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl14 = this.__BuildControl__control14();

            #line default
            #line hidden
            
            #line 22 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl14);
            
            #line default
            #line hidden
            
            #line 23 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl15 = this.__BuildControl__control15();

            #line default
            #line hidden
            
            #line 23 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl15);
            
            #line default
            #line hidden
            
            #line 24 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl16 = this.__BuildControl__control16();

            #line default
            #line hidden
            
            #line 24 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl16);
            
            #line default
            #line hidden
            
            #line 25 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl17 = this.__BuildControl__control17();

            #line default
            #line hidden
            
            #line 25 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl17);
            
            #line default
            #line hidden
            
            #line 26 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl18 = this.__BuildControl__control18();

            #line default
            #line hidden
            
            #line 26 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl18);
            
            #line default
            #line hidden
            
            #line 27 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl19 = this.__BuildControl__control19();

            #line default
            #line hidden
            
            #line 27 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl19);
            
            #line default
            #line hidden
            
            #line 30 "/MasterPages/Mobile.master"
            // The title is added after all icon and startup-image links and before the
            // stylesheets.
            global::System.Web.UI.HtmlControls.HtmlTitle __ctrl20 = this.__BuildControl__control20();

            #line default
            #line hidden
            
            #line 30 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl20);
            
            #line default
            #line hidden
            
            #line 31 "/MasterPages/Mobile.master"
            // Literal text is passed through unchanged, HTML comment included, so the comment
            // shows up in the page source sent to the browser.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    <!-- STYLE-SHEET IMPORTS -->\r\n    "));
            
            #line 33 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl21 = this.__BuildControl__control21();

            #line default
            #line hidden
            
            #line 33 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl21);
            
            #line default
            #line hidden
            
            #line 34 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl22 = this.__BuildControl__control22();

            #line default
            #line hidden
            
            #line 34 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl22);
            
            #line default
            #line hidden
            
            #line 35 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl23 = this.__BuildControl__control23();

            #line default
            #line hidden
            
            #line 35 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl23);
            
            #line default
            #line hidden
            
            #line 36 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl24 = this.__BuildControl__control24();

            #line default
            #line hidden
            
            #line 36 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl24);
            
            #line default
            #line hidden
            
            #line 37 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl25 = this.__BuildControl__control25();

            #line default
            #line hidden
            
            #line 37 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl25);
            
            #line default
            #line hidden
            
            #line 38 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl26 = this.__BuildControl__control26();

            #line default
            #line hidden
            
            #line 38 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl26);
            
            #line default
            #line hidden
            
            #line 39 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl27 = this.__BuildControl__control27();

            #line default
            #line hidden
            
            #line 39 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl27);
            
            #line default
            #line hidden
            
            #line 40 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl28 = this.__BuildControl__control28();

            #line default
            #line hidden
            
            #line 40 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl28);
            
            #line default
            #line hidden
            
            #line 41 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl29 = this.__BuildControl__control29();

            #line default
            #line hidden
            
            #line 41 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl29);
            
            #line default
            #line hidden
            
            #line 42 "/MasterPages/Mobile.master"
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl30 = this.__BuildControl__control30();

            #line default
            #line hidden
            
            #line 42 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl30);
            
            #line default
            #line hidden
            
            #line 45 "/MasterPages/Mobile.master"
            // The head placeholder is added after every stylesheet, so links or style blocks a
            // content page puts into its head region come later in the document and win cascade
            // ties against the master's sheets.
            global::System.Web.UI.WebControls.ContentPlaceHolder __ctrl31 = this.__BuildControlhead();

            #line default
            #line hidden
            
            #line 45 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl31);
            
            #line default
            #line hidden
            
            #line 50 "/MasterPages/Mobile.master"
            // Closing literal of the head, written after any content page head controls.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <!-- /////////////////// -->\r\n"));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the script reference for jQuery, the first entry in the Scripts list.
        /// ScriptReference is not a control, so no service provider is asked for one;
        /// __BuildControl__control31 adds it to the ScriptManager's Scripts collection. The
        /// ScriptManager resolves the tilde path when it writes the script tag.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control32() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 59 "/MasterPages/Mobile.master"
            @__ctrl.Path = "~/scripts/jquery/jquery-2.1.4.min.js";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control33() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 60 "/MasterPages/Mobile.master"
            // jQuery UI comes second, after jQuery. This path and the jQuery path are the only
            // references without the shared query suffix, so changing that suffix does not change
            // their URLs.
            @__ctrl.Path = "~/scripts/jquery.ui/jquery-ui.min-1.11.4.js";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control34() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 61 "/MasterPages/Mobile.master"
            // Touch-punch is placed after jQuery UI, which it builds on; moving it ahead of
            // control33 in the collection order breaks it.
            @__ctrl.Path = "~/scripts/jquery.ui/jquery.ui.touch-punch.min.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control35() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 62 "/MasterPages/Mobile.master"
            // First of the application's own mobile scripts, loaded after the three library
            // references.
            @__ctrl.Path = "~/mobile/scripts/mobile.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control36() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 63 "/MasterPages/Mobile.master"
            // Date formatting script, loaded before the scripts that follow in the list.
            @__ctrl.Path = "~/scripts/date.format.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control37() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 64 "/MasterPages/Mobile.master"
            // Loaded from the shared /scripts folder like date.format.js; every later reference
            // comes from /mobile/scripts.
            @__ctrl.Path = "~/scripts/altavio-javaResourceGenerator.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control38() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 66 "/MasterPages/Mobile.master"
            // First of several jQuery plugins from /mobile/scripts; all of them load after jQuery
            // by their position in the list.
            @__ctrl.Path = "~/mobile/scripts/jquery.colourbrightness.min.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control39() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 67 "/MasterPages/Mobile.master"
            // Script half of the custom scrollbar, whose stylesheet is the first link in the head.
            @__ctrl.Path = "~/mobile/scripts/jquery.mCustomScrollbar.concat.min.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control40() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 68 "/MasterPages/Mobile.master"
            // Shadow animation plugin for jQuery.
            @__ctrl.Path = "~/mobile/scripts/jquery.animate-shadow-min.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control41() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 69 "/MasterPages/Mobile.master"
            // Swipe gesture plugin for jQuery.
            @__ctrl.Path = "~/mobile/scripts/jquery.touchSwipe.min.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control42() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 70 "/MasterPages/Mobile.master"
            // Draggable background script, placed after the swipe plugin in load order.
            @__ctrl.Path = "~/mobile/scripts/draggable_background.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control43() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 71 "/MasterPages/Mobile.master"
            // Marquee plugin for jQuery.
            @__ctrl.Path = "~/mobile/scripts/jquery.marquee.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control44() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 72 "/MasterPages/Mobile.master"
            // Mobile browser detection script, loaded before the two application scripts that
            // close the list.
            @__ctrl.Path = "~/mobile/scripts/detectmobilebrowser.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control45() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 74 "/MasterPages/Mobile.master"
            // Next to last in the list; only mobile-global.js loads after it.
            @__ctrl.Path = "~/mobile/scripts/mobile-ajax.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 1 "/MasterPages/Mobile.master"
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control46() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();

            #line default
            #line hidden
            
            #line 75 "/MasterPages/Mobile.master"
            // Last reference in the collection, so it runs after every other script listed here
            // has loaded.
            @__ctrl.Path = "~/mobile/scripts/mobile-global.js?rev16382";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Fills the ScriptManager's Scripts collection with fifteen references in a fixed order.
        /// The ScriptManager writes script tags in collection order, and the jQuery plugins further
        /// down expect jQuery (first) and, for touch-punch, jQuery UI (second) to have run already,
        /// so inserting a new reference means choosing its place in this sequence.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control31(System.Web.UI.ScriptReferenceCollection @__ctrl) {
            
            #line 59 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl32 = this.__BuildControl__control32();

            #line default
            #line hidden
            
            #line 59 "/MasterPages/Mobile.master"
            // The collection comes from its owner rather than being created here, so each
            // reference becomes part of MainScriptManager's own Scripts list.
            @__ctrl.Add(__ctrl32);
            
            #line default
            #line hidden
            
            #line 60 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl33 = this.__BuildControl__control33();

            #line default
            #line hidden
            
            #line 60 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl33);
            
            #line default
            #line hidden
            
            #line 61 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl34 = this.__BuildControl__control34();

            #line default
            #line hidden
            
            #line 61 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl34);
            
            #line default
            #line hidden
            
            #line 62 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl35 = this.__BuildControl__control35();

            #line default
            #line hidden
            
            #line 62 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl35);
            
            #line default
            #line hidden
            
            #line 63 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl36 = this.__BuildControl__control36();

            #line default
            #line hidden
            
            #line 63 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl36);
            
            #line default
            #line hidden
            
            #line 64 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl37 = this.__BuildControl__control37();

            #line default
            #line hidden
            
            #line 64 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl37);
            
            #line default
            #line hidden
            
            #line 66 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl38 = this.__BuildControl__control38();

            #line default
            #line hidden
            
            #line 66 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl38);
            
            #line default
            #line hidden
            
            #line 67 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl39 = this.__BuildControl__control39();

            #line default
            #line hidden
            
            #line 67 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl39);
            
            #line default
            #line hidden
            
            #line 68 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl40 = this.__BuildControl__control40();

            #line default
            #line hidden
            
            #line 68 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl40);
            
            #line default
            #line hidden
            
            #line 69 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl41 = this.__BuildControl__control41();

            #line default
            #line hidden
            
            #line 69 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl41);
            
            #line default
            #line hidden
            
            #line 70 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl42 = this.__BuildControl__control42();

            #line default
            #line hidden
            
            #line 70 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl42);
            
            #line default
            #line hidden
            
            #line 71 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl43 = this.__BuildControl__control43();

            #line default
            #line hidden
            
            #line 71 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl43);
            
            #line default
            #line hidden
            
            #line 72 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl44 = this.__BuildControl__control44();

            #line default
            #line hidden
            
            #line 72 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl44);
            
            #line default
            #line hidden
            
            #line 74 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl45 = this.__BuildControl__control45();

            #line default
            #line hidden
            
            #line 74 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl45);
            
            #line default
            #line hidden
            
            #line 75 "/MasterPages/Mobile.master"
            global::System.Web.UI.ScriptReference __ctrl46 = this.__BuildControl__control46();

            #line default
            #line hidden
            
            #line 75 "/MasterPages/Mobile.master"
            @__ctrl.Add(__ctrl46);
            
            #line default
            #line hidden
        }
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the page's ScriptManager and stores it in MainScriptManager. A page may hold
        /// only one ScriptManager, so a content page using this master has to register its own
        /// scripts some other way, such as a ScriptManagerProxy, rather than adding a second
        /// manager.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptManager __BuildControlMainScriptManager() {
            global::System.Web.UI.ScriptManager @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.ScriptManager)(@__serviceProvider.GetService(typeof(global::System.Web.UI.ScriptManager))));
            }
            else {
                @__ctrl = new global::System.Web.UI.ScriptManager();
            }

            #line default
            #line hidden
            
            #line 51 "/MasterPages/Mobile.master"
             // Assigned before ID and the other settings, so the base class member points at this
             // instance from the moment the builder returns.
             MainScriptManager = @__ctrl;

            
            #line default
            #line hidden
            
            #line 52 "/MasterPages/Mobile.master"
            @__ctrl.ID = "MainScriptManager";

            
            #line default
            #line hidden
            
            #line 53 "/MasterPages/Mobile.master"
            // Partial rendering lets UpdatePanel controls on content pages refresh through
            // asynchronous postbacks instead of full page reloads; setting it false turns those
            // postbacks into full ones.
            @__ctrl.EnablePartialRendering = true;

            
            #line default
            #line hidden
            
            #line 54 "/MasterPages/Mobile.master"
            // Passing @__ctrl.Scripts hands the manager's collection to the filler, which appends
            // the fifteen references in order.
            this.__BuildControl__control31(@__ctrl.Scripts);

            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the menu container div with class MenuPointMover and stores it in DivMainMenus.
        /// Its only child here is a whitespace literal, so it renders empty apart from that
        /// whitespace unless controls are added through DivMainMenus later in the page lifecycle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivMainMenus() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");

            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 79 "/MasterPages/Mobile.master"
             DivMainMenus = @__ctrl;

            
            #line default
            #line hidden
            
            #line 80 "/MasterPages/Mobile.master"
            @__ctrl.ID = "DivMainMenus";

            
            #line default
            #line hidden
            
            #line 81 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "MenuPointMover");

            
            #line default
            #line hidden
            
            #line 83 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the logout button. It renders with display:none, so the user cannot press it
        /// directly; its Click event is raised only when a postback names this button as its
        /// source.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button __BuildControlButtonLogout() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(@__serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }

            #line default
            #line hidden
            
            #line 86 "/MasterPages/Mobile.master"
             ButtonLogout = @__ctrl;

            
            #line default
            #line hidden
            
            #line 87 "/MasterPages/Mobile.master"
            // The page's style sheet theme skin for Button is applied first, so properties set
            // afterwards on this control, such as the style attribute, take precedence over the
            // skin's values.
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            
            #line default
            #line hidden
            
            #line 88 "/MasterPages/Mobile.master"
            @__ctrl.ID = "ButtonLogout";

            
            #line default
            #line hidden
            
            #line 89 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");

            
            #line default
            #line hidden
            
            #line 90 "/MasterPages/Mobile.master"
            // Wires the base class handler ButtonLogoutClicked; this is the only server-side work
            // attached to the logout block.
            @__ctrl.Click += new System.EventHandler(this.ButtonLogoutClicked);

            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Builds the logout block: a div with class ib_mobile_logout holding an icon element
        /// written as literal HTML and the hidden logout button. The icon is plain markup, not a
        /// server control, so a click on it starts no postback by itself.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivLogout() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");

            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 85 "/MasterPages/Mobile.master"
             // DivLogout is assigned before its children are built, and ButtonLogout is assigned
             // inside its own builder, so both members refer to the controls that end up in this
             // tree.
             DivLogout = @__ctrl;

            
            #line default
            #line hidden
            
            #line 92 "/MasterPages/Mobile.master"
            @__ctrl.ID = "DivLogout";

            
            #line default
            #line hidden
            
            #line 93 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "ib_mobile_logout");

            
            #line default
            #line hidden
            
            #line 94 "/MasterPages/Mobile.master"
            // Literal markup before the button: whitespace and the icon element, written out as
            // is.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <i class=\"tmi-arrow-out\"></i>\r\n                "));
            
            #line 99 "/MasterPages/Mobile.master"
            // The button is added between two literals, so it renders after the icon and before
            // the closing whitespace.
            global::System.Web.UI.WebControls.Button __ctrl47 = this.__BuildControlButtonLogout();

            #line default
            #line hidden
            
            #line 99 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl47);
            
            #line default
            #line hidden
            
            #line 101 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates an absolutely positioned span at the top-left corner with class debug-info,
        /// 8-pixel white text on half-transparent red, at z-index 1000, above the welcome overlay's
        /// 200. Its onclick handler uses jQuery to empty the HTML of every element with class
        /// debug-info, this span included, so it relies on jQuery having been loaded by the
        /// ScriptManager.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanDebug() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("span");

            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 105 "/MasterPages/Mobile.master"
             SpanDebug = @__ctrl;

            
            #line default
            #line hidden
            
            #line 106 "/MasterPages/Mobile.master"
            // The span is a server control, so code can set its content through SpanDebug; the
            // click handler then clears on the client whatever was written.
            @__ctrl.ID = "SpanDebug";

            
            #line default
            #line hidden
            
            #line 107 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "debug-info");

            
            #line default
            #line hidden
            
            #line 108 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position: absolute; top: 2px; left: 2px; font-size: 8px; color: white; backgr" +
                    "ound-color: rgba(255, 0, 0, 0.5); z-index: 1000;");

            
            #line default
            #line hidden
            
            #line 109 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onclick", "$(\'.debug-info\').html(\'\');");

            
            #line default
            #line hidden
            
            #line 111 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates a hidden field stored in CurrentHousebaseGuid. Only its value travels in
        /// postbacks; nothing is displayed.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField __BuildControlCurrentHousebaseGuid() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(@__serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }

            #line default
            #line hidden
            
            #line 115 "/MasterPages/Mobile.master"
             CurrentHousebaseGuid = @__ctrl;

            
            #line default
            #line hidden
            
            #line 116 "/MasterPages/Mobile.master"
            @__ctrl.ID = "CurrentHousebaseGuid";

            
            #line default
            #line hidden
            
            #line 117 "/MasterPages/Mobile.master"
            // ClientIDMode.Static makes the rendered id exactly CurrentHousebaseGuid instead of a
            // name prefixed with the ids of the naming containers above it, so client script can
            // find the field by that fixed id. A second control with the same static id on the
            // page would give the document a duplicate id.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;

            
            #line default
            #line hidden
            
            #line 118 "/MasterPages/Mobile.master"
            // The empty value is only the initial state: after a postback the posted value
            // replaces it when post data is loaded, before page code reads it.
            @__ctrl.Value = "";

            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the second hidden field, stored in CurrentRedirect, with the same static id
        /// mode. Here Value is set before ClientIDMode, the reverse of the other field; neither
        /// setting depends on the other, so the order has no effect.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField __BuildControlCurrentRedirect() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(@__serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }

            #line default
            #line hidden
            
            #line 120 "/MasterPages/Mobile.master"
             CurrentRedirect = @__ctrl;

            
            #line default
            #line hidden
            
            #line 121 "/MasterPages/Mobile.master"
            @__ctrl.ID = "CurrentRedirect";

            
            #line default
            #line hidden
            
            #line 122 "/MasterPages/Mobile.master"
            @__ctrl.Value = "";

            
            #line default
            #line hidden
            
            #line 123 "/MasterPages/Mobile.master"
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;

            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the main content placeholder and stores it in ContentPlaceHolder. It fills the
        /// placeholder from the content page's template when one exists and otherwise adds literal
        /// text of its own, so unlike the head placeholder it is never left without children.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ContentPlaceHolder __BuildControlContentPlaceHolder() {
            global::System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ContentPlaceHolder)(@__serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ContentPlaceHolder();
            }

            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 127 "/MasterPages/Mobile.master"
             ContentPlaceHolder = @__ctrl;

            
            #line default
            #line hidden
            
            #line 128 "/MasterPages/Mobile.master"
            @__ctrl.ID = "ContentPlaceHolder";

            
            #line default
            #line hidden
            
            #line 129 "/MasterPages/Mobile.master"
            // Same null guard as in the head builder: with no templates at all, the field keeps
            // its previous value, null on a fresh instance.
            if ((this.ContentTemplates != null)) {
                this.__Template_ContentPlaceHolder = ((System.Web.UI.ITemplate)(this.ContentTemplates["ContentPlaceHolder"]));
            }

            
            #line default
            #line hidden
            
            #line 130 "/MasterPages/Mobile.master"
            // When a template exists, its controls are created inside the placeholder and the else
            // branch is skipped, so the literal below never appears next to page content.
            if ((this.__Template_ContentPlaceHolder != null)) {
                this.InstantiateInContentPlaceHolder(@__ctrl, this.__Template_ContentPlaceHolder);
            }

            
            #line default
            #line hidden
            
            #line 131 "/MasterPages/Mobile.master"
            else {

            
            #line default
            #line hidden
            
            #line 132 "/MasterPages/Mobile.master"
                // Runs only when no template was found, so this text renders only for a master
                // used without content for this region.
                @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            content TODO...\r\n        "));
            
            #line default
            #line hidden
            
            #line 134 "/MasterPages/Mobile.master"
            }

            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the continue button user control and stores it in ButtonContinue. Unlike the
        /// other controls here, it is a user control from /usercontrols, so it has to be
        /// initialized against the page before its properties are set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonContinue() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(@__serviceProvider.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }

            #line default
            #line hidden
            
            #line 141 "/MasterPages/Mobile.master"
             ButtonContinue = @__ctrl;

            
            #line default
            #line hidden
            
            #line 142 "/MasterPages/Mobile.master"
            // InitializeAsUserControl attaches the control to the page and builds its own control
            // tree, so the Width, Height, TextColor and Text set next apply to a control whose
            // children already exist.
            @__ctrl.InitializeAsUserControl(this.Page);

            
            #line default
            #line hidden
            
            #line 143 "/MasterPages/Mobile.master"
            @__ctrl.ID = "ButtonContinue";

            
            #line default
            #line hidden
            
            #line 144 "/MasterPages/Mobile.master"
            // Width and Height (250 and 32) are plain numbers passed to properties of the user
            // control; how they turn into pixels depends on that control's code.
            @__ctrl.Width = 250;

            
            #line default
            #line hidden
            
            #line 145 "/MasterPages/Mobile.master"
            // TextColor is a string, here a hex colour; the same colour appears in the overlay's
            // literal markup for its link, so the two stay in step only if both are edited.
            @__ctrl.TextColor = "#BFFF2F";

            
            #line default
            #line hidden
            
            #line 146 "/MasterPages/Mobile.master"
            @__ctrl.Height = 32;

            
            #line default
            #line hidden
            
            #line 147 "/MasterPages/Mobile.master"
            @__ctrl.Text = "Alles klar und weiter";

            
            #line default
            #line hidden
            
            #line 148 "/MasterPages/Mobile.master"
            // The user control exposes its own Click event, handled by ButtonContinue_OnClick on
            // the base class.
            @__ctrl.Click += new System.EventHandler(this.ButtonContinue_OnClick);

            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Builds the welcome overlay: a div stored in DivWelcomeVersion9 with class
        /// WelcomeVersion9, 99 percent width and height, absolute position, half-transparent black
        /// background, scrolling and z-index 200. It holds the continue button, but its inner HTML
        /// comes from __RenderDivWelcomeVersion9 rather than from normal child rendering.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivWelcomeVersion9() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");

            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 137 "/MasterPages/Mobile.master"
             DivWelcomeVersion9 = @__ctrl;

            
            #line default
            #line hidden
            
            #line 138 "/MasterPages/Mobile.master"
            @__ctrl.ID = "DivWelcomeVersion9";

            
            #line default
            #line hidden
            
            #line 139 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "WelcomeVersion9");

            
            #line default
            #line hidden
            
            #line 140 "/MasterPages/Mobile.master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "z-index: 200; width: 99%; height: 99%; position: absolute; background-color: r" +
                    "gba(0,0,0,.5); overflow: scroll");

            
            #line default
            #line hidden
            
            #line 150 "/MasterPages/Mobile.master"
            // The button is added as a real child so it takes part in the page lifecycle, with
            // view state, postback events and its Click handler, even though the overlay renders
            // its children through a custom method.
            global::ASP.usercontrols_button_ascx __ctrl48 = this.__BuildControlButtonContinue();

            #line default
            #line hidden
            
            #line 150 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl48);
            
            #line default
            #line hidden
            
            #line 160 "/MasterPages/Mobile.master"
            // SetRenderMethodDelegate replaces the div's child rendering: the div still writes its
            // own start and end tags, and between them the delegate writes the content. Because
            // the delegate renders Controls[0] itself, the button has to stay the first and only
            // child for it to appear.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__RenderDivWelcomeVersion9));

            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 160 "/MasterPages/Mobile.master"
        /// <summary>
        /// Writes the overlay's inner HTML in order: resource text from offset 0 for 1815 bytes,
        /// the resolved PDF URL, a literal that ends a link and opens the button's wrapper div, the
        /// button itself, and a literal closing the remaining divs. parameterContainer is the
        /// overlay div, so Controls[0] is the ButtonContinue added in
        /// __BuildControlDivWelcomeVersion9.
        /// </summary>
        private void __RenderDivWelcomeVersion9(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            
            #line 152 "/MasterPages/Mobile.master"
            // Bytes 0 to 1814 of the shared resource. The two resource-based literals in MainForm
            // take 1815 to 2114 (1815 + 300) and 2115 to 2456 (2115 + 342), so the three slices
            // sit back to back without overlap. The final false marks this slice as not limited to
            // ASCII.
            this.WriteUTF8ResourceString(__w, 0, 1815, false);
            
            #line default
            #line hidden
            
            #line 154 "/MasterPages/Mobile.master"
            // ResolveUrl turns the tilde path into one rooted at the application, giving /img/...
            // for a site at the root or /app/img/... for a site under /app. The result is written
            // as is, without HTML encoding.
            __w.Write(this.Page.ResolveUrl("~/img/Datenschutzerklaerung_altaVio_Solutions_AG.pdf"));
            
            #line default
            #line hidden
            
            #line 155 "/MasterPages/Mobile.master"
            // Written straight to the output, so the quote and closing tag at its start depend on
            // the resource text just before the URL; editing either side means checking that the
            // markup still nests.
            __w.Write("\" style=\"color: #BFFF2F\">DatenschutzerklÃ¤rung</a>.\r\n            </div>\r\n\r\n     " +
                    "       <div style=\"margin: 16px auto 4px auto;\">\r\n                ");
            
            #line default
            #line hidden
            
            #line 157 "/MasterPages/Mobile.master"
            // If another child were inserted before the button, index 0 would render that control
            // instead and the button would not be shown, although it would still be in the tree.
            parameterContainer.Controls[0].RenderControl(__w);
            
            #line default
            #line hidden
            
            #line 157 "/MasterPages/Mobile.master"
            // Closes the button's wrapper div and the inner div; the overlay's own closing tag is
            // written by the div after this method returns.
            __w.Write("\r\n            </div>\r\n        </div>\r\n    ");
            
            #line default
            #line hidden
            
            #line 160 "/MasterPages/Mobile.master"
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Builds the server form stored in MainForm, which holds every control that posts back:
        /// the ScriptManager, resource text, menu and logout divs, debug span, two hidden fields,
        /// main placeholder, more resource text and the welcome overlay. A ScriptManager has to sit
        /// inside a server form and come before any control that needs it, which is why it is the
        /// first control added.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlForm __BuildControlMainForm() {
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            global::System.IServiceProvider @__serviceProvider;
            @__serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlForm)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlForm();
            }

            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 49 "/MasterPages/Mobile.master"
             MainForm = @__ctrl;

            
            #line default
            #line hidden
            
            #line 55 "/MasterPages/Mobile.master"
            @__ctrl.ID = "MainForm";

            
            #line default
            #line hidden
            
            #line 56 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line 57 "/MasterPages/Mobile.master"
            // Built and attached first, so UpdatePanels and other script-dependent controls in the
            // placeholder find the manager during their own initialization.
            global::System.Web.UI.ScriptManager __ctrl49 = this.__BuildControlMainScriptManager();

            #line default
            #line hidden
            
            #line 57 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl49);
            
            #line default
            #line hidden
            
            #line 76 "/MasterPages/Mobile.master"
            // Adds resource text from offset 1815, 300 bytes long, as a literal control; true
            // marks the slice as ASCII only. These literals read through the pointer that
            // FrameworkInitialize sets before it builds the tree.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(1815, 300, true));
            
            #line default
            #line hidden
            
            #line 77 "/MasterPages/Mobile.master"
            
            // The menu div follows the resource text; the whitespace literal and logout div come
            // next, and the literal after the logout div closes markup opened in the resource
            // text.
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl50 = this.__BuildControlDivMainMenus();

            #line default
            #line hidden
            
            #line 77 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl50);
            
            #line default
            #line hidden
            
            #line 83 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
            
            #line 84 "/MasterPages/Mobile.master"
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl51 = this.__BuildControlDivLogout();

            #line default
            #line hidden
            
            #line 84 "/MasterPages/Mobile.master"
            // The logout div sits between the menu div and the literal that closes their shared
            // surrounding markup, so both stay inside that markup.
            @__parser.AddParsedSubObject(__ctrl51);
            
            #line default
            #line hidden
            
            #line 101 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n        "));
            
            #line default
            #line hidden
            
            #line 103 "/MasterPages/Mobile.master"
            
            // The debug span comes after the menu and logout blocks in the document but lies above
            // them on screen through its absolute position and z-index.
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl52 = this.__BuildControlSpanDebug();

            #line default
            #line hidden
            
            #line 103 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl52);
            
            #line default
            #line hidden
            
            #line 111 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            #line default
            #line hidden
            
            #line 113 "/MasterPages/Mobile.master"
            // The two hidden fields are added right before the main placeholder; their position
            // does not affect what is shown, only where they appear in the form's HTML.
            global::System.Web.UI.WebControls.HiddenField __ctrl53 = this.__BuildControlCurrentHousebaseGuid();

            #line default
            #line hidden
            
            #line 113 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl53);
            
            #line default
            #line hidden
            
            #line 119 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 119 "/MasterPages/Mobile.master"
            global::System.Web.UI.WebControls.HiddenField __ctrl54 = this.__BuildControlCurrentRedirect();

            #line default
            #line hidden
            
            #line 119 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl54);
            
            #line default
            #line hidden
            
            #line 125 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            #line default
            #line hidden
            
            #line 126 "/MasterPages/Mobile.master"
            
            // The content page's main region renders here, after the hidden fields and before the
            // second slice of resource text.
            global::System.Web.UI.WebControls.ContentPlaceHolder __ctrl55 = this.__BuildControlContentPlaceHolder();

            #line default
            #line hidden
            
            #line 126 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl55);
            
            #line default
            #line hidden
            
            #line 135 "/MasterPages/Mobile.master"
            // Adds resource text from offset 2115, 342 bytes long, ending at byte 2456, the last
            // byte used by any slice here.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(2115, 342, true));
            
            #line default
            #line hidden
            
            #line 136 "/MasterPages/Mobile.master"
            
            // The overlay is the last control in the form. Its z-index of 200 puts it above the
            // page content in stacking order but below the debug span's 1000.
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl56 = this.__BuildControlDivWelcomeVersion9();

            #line default
            #line hidden
            
            #line 136 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl56);
            
            #line default
            #line hidden
            
            #line 162 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Creates the body element as a server control, so the base class can reach it through
        /// altaVio_BODY, and places the main form inside it between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlaltaVio_BODY() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("body");

            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 48 "/MasterPages/Mobile.master"
             altaVio_BODY = @__ctrl;

            
            #line default
            #line hidden
            
            #line 53 "/MasterPages/Mobile.master"
            @__ctrl.ID = "altaVio_BODY";

            
            #line default
            #line hidden
            
            #line 54 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            
            #line 55 "/MasterPages/Mobile.master"
            
            // The form is the body's only control; everything that posts back lives inside it.
            global::System.Web.UI.HtmlControls.HtmlForm __ctrl57 = this.__BuildControlMainForm();

            #line default
            #line hidden
            
            #line 55 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl57);
            
            #line default
            #line hidden
            
            #line 163 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        
        #line 1 "/MasterPages/Mobile.master"
        /// <summary>
        /// Adds the top-level nodes to the master itself: the doctype and opening html tag as
        /// literal text, the head, the body and the closing html tag. The order of these calls is
        /// the order of the document.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(masterpages_mobile_master @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 7 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<!doctype html>\r\n<html>\r\n"));
            
            #line default
            #line hidden
            
            #line 8 "/MasterPages/Mobile.master"
            
            // The head is built in full, including the content page's head template, before the
            // body exists.
            System.Web.UI.HtmlControls.HtmlHead __ctrl58 = this.__BuildControl__control2();

            #line default
            #line hidden
            
            #line 8 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl58);
            
            #line default
            #line hidden
            
            #line 51 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            
            #line default
            #line hidden
            
            #line 52 "/MasterPages/Mobile.master"
            
            // Building the body builds the form and all its descendants, including the content
            // page's main template.
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl59 = this.__BuildControlaltaVio_BODY();

            #line default
            #line hidden
            
            #line 52 "/MasterPages/Mobile.master"
            @__parser.AddParsedSubObject(__ctrl59);
            
            #line default
            #line hidden
            
            #line 164 "/MasterPages/Mobile.master"
            // The closing html tag is the last node of the master's output.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n</html>"));
            
            #line default
            #line hidden
        }
        
        #line default
        #line hidden
        
        /// <summary>
        /// Runs when the framework sets the master up, before any of its controls exist. The order
        /// is fixed: base initialization first, then the resource pointer, then the tree, because
        /// the resource-based literals read the resource through that pointer.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Offset 0 means slices are counted from the start of __stringResource, so offsets 0,
            // 1815 and 2115 used elsewhere index into it directly.
            this.SetStringResourcePointer(global::ASP.masterpages_mobile_master.__stringResource, 0);
            // Builds the whole tree onto this instance; after it returns, every member assigned by
            // the builders refers to a control of this request's tree.
            this.__BuildControlTree(this);
        }
    }
}
