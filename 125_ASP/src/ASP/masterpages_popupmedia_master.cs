/*
 * Builds the control tree of a popup master page. The head holds a title, two stylesheet links,
 * script tags for jQuery and a site script, and a "head" placeholder. The body holds a form with a
 * ScriptManager, a "content" placeholder inside a popup body div, and a close button placed in the
 * corner. FrameworkInitialize sets the shared string resource and calls __BuildControlTree, which
 * calls one builder per element; each builder creates its control, stores it in a field where
 * there is one, sets ID and attributes, and adds its children in markup order. Content pages fill
 * the two placeholders through ContentTemplates, looked up by the names the constructor registers.
 */
namespace ASP {
    #line 1 "..\..\MasterPages\PopUpMedia.master"
    using System;
    
    #line default
    #line hidden
    
    #line 2 "..\..\MasterPages\PopUpMedia.master"
    
    #line default
    #line hidden
    using System.Linq;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.SessionState;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    #line 1 "..\..\MasterPages\PopUpMedia.master"
    
    #line default
    #line hidden
    
    #line 1 "..\..\MasterPages\PopUpMedia.master"
    using InterfacesAndClasses;
    
    #line default
    #line hidden
    
    /// <summary>
    /// Adds the build logic on top of MasterPages_PopUpMedia. The builders assign that class's
    /// fields, such as AltaVioStyleSheet, head, MainScriptManager, content, ButtonClose,
    /// DivButtonClose, popup_frame and MainForm, so code-behind can reach those controls once the
    /// tree exists.
    /// </summary>
    public class masterpages_popupmedia_master : global::MasterPages_PopUpMedia {
        
        /// <summary>
        /// Template for the "head" placeholder. __BuildControlhead replaces it from
        /// ContentTemplates when that dictionary exists, and it stays null when no content page
        /// supplies one.
        /// </summary>
        private System.Web.UI.ITemplate __Template_head;
        
        /// <summary>
        /// Template for the "content" placeholder, filled the same way by __BuildControlcontent.
        /// </summary>
        private System.Web.UI.ITemplate __Template_content;
        
        /// <summary>
        /// Shared by every instance of this type. The first constructor call reads the string
        /// resource and sets this flag, so later instances reuse the resource instead of reading it
        /// again.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Resource object read once per type and handed to SetStringResourcePointer in
        /// FrameworkInitialize for each instance.
        /// </summary>
        private static object @__stringResource;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public masterpages_popupmedia_master() {
            // Ties the instance to the PopUpMedia.master markup under the application root.
            this.AppRelativeVirtualPath = "~/MasterPages/PopUpMedia.master";
            if ((global::ASP.masterpages_popupmedia_master.@__initialized == false)) {
                global::ASP.masterpages_popupmedia_master.@__stringResource = this.ReadStringResource();
                global::ASP.masterpages_popupmedia_master.@__initialized = true;
            }
            // Registers the placeholder names that content pages may target. Each name must match
            // the ID set by its builder and the key looked up in ContentTemplates, or the content
            // page's template is not found.
            this.ContentPlaceHolders.Add(((object)("head")));
            this.ContentPlaceHolders.Add(((object)("content")));
        }

        /// <summary>
        /// Lets the head template be set from outside as well. TemplateInstance.Single means the
        /// template is instantiated once, so the controls inside it can be reached as page members.
        /// </summary>
        [System.Web.UI.TemplateContainer(typeof(System.Web.UI.MasterPage))]
        [System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single)]
        public virtual System.Web.UI.ITemplate Template_head {
            get {
                return this.__Template_head;
            }
            set {
                this.__Template_head = value;
            }
        }
        
        /// <summary>
        /// Same arrangement as Template_head, for the "content" placeholder.
        /// </summary>
        [System.Web.UI.TemplateContainer(typeof(System.Web.UI.MasterPage))]
        [System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single)]
        public virtual System.Web.UI.ITemplate Template_content {
            get {
                return this.__Template_content;
            }
            set {
                this.__Template_content = value;
            }
        }
        
        /// <summary>
        /// Creates the empty title element. It gets no ID and no field, so it is reached only as
        /// child 0 of the head.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTitle __BuildControl__control3() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            // When an activator is registered, the control is resolved through it, which lets a
            // container supply the instance; otherwise the default constructor is used. Most
            // builders below repeat this pattern, while the div and head builders always construct
            // directly.
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTitle)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            }
            return @__ctrl;
        }
        
        #line 8 "..\..\MasterPages\PopUpMedia.master"

#line default
#line hidden
        
        /// <summary>
        /// Builds the main stylesheet link and exposes it through the AltaVioStyleSheet field, so
        /// code-behind can change its Href or attributes before rendering.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlAltaVioStyleSheet() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            // The control is stored in the AltaVioStyleSheet field before its ID is set, so
            // code-behind can reach and change the stylesheet link.
            this.AltaVioStyleSheet = @__ctrl;
            @__ctrl.ID = "AltaVioStyleSheet";
            // rel and type make the browser treat the link as a CSS stylesheet. The "~/" path in
            // Href is resolved against the application root when the link renders.
            @__ctrl.Attributes.Add("rel", "stylesheet");
            @__ctrl.Attributes.Add("type", "text/css");
            // The "?rev16382" suffix changes the URL when the revision number changes, so browsers
            // fetch the file again instead of using a cached copy. The same suffix appears on the
            // icon stylesheet and on altavio.js, and all three should be kept in step.
            @__ctrl.Href = "~/css/altavio.css?rev16382";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the icon stylesheet link. It has no ID or field, so __Render__control2 reaches it
        /// only by its position as child 2 of the head.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control4() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            @__ctrl.Attributes.Add("rel", "stylesheet");
            @__ctrl.Attributes.Add("type", "text/css");
            @__ctrl.Href = "~/css/altavio-icons.css?rev16382";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "head" placeholder and fills it from the content page's template, if there is
        /// one.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ContentPlaceHolder @__BuildControlhead() {
            System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ContentPlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ContentPlaceHolder();
            }
            this.head = @__ctrl;
            @__ctrl.ID = "head";
            // ContentTemplates is null when no content page is attached. The template field then
            // keeps whatever was set through Template_head.
            if ((this.ContentTemplates != null)) {
                this.__Template_head = ((System.Web.UI.ITemplate)(this.ContentTemplates[((object)("head"))]));
            }
            // With no template the placeholder stays empty and adds nothing to the head.
            if ((this.__Template_head != null)) {
                this.InstantiateInContentPlaceHolder(((System.Web.UI.Control)(@__ctrl)), this.__Template_head);
            }
            return @__ctrl;
        }

        /// <summary>
        /// Adds children in a fixed order: title, main stylesheet, icon stylesheet, head
        /// placeholder. __Render__control2 addresses them by index 0 to 3, so inserting, removing
        /// or reordering children here shifts those indices and renders the wrong control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlHead __BuildControl__control2() {
            // The string argument is the tag name written for the element.
            System.Web.UI.HtmlControls.HtmlHead @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl1 = this.__BuildControl__control3();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet = this.__BuildControlAltaVioStyleSheet();
            @__parser.AddParsedSubObject(AltaVioStyleSheet);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl2 = this.__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl2);
            System.Web.UI.WebControls.ContentPlaceHolder head = this.__BuildControlhead();
            @__parser.AddParsedSubObject(head);
            // Replaces the head's default child rendering with __Render__control2, which puts the
            // two script tags between the stylesheet links and the placeholder.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__Render__control2));
            return @__ctrl;
        }

        /// <summary>
        /// Writes the first three head children, then two script tags, then the placeholder.
        /// ResolveUrl turns "~/" paths into root-relative URLs; for an application at /site,
        /// "~/scripts/altavio.js?rev16382" becomes "/site/scripts/altavio.js?rev16382".
        /// </summary>
        private void __Render__control2(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            parameterContainer.Controls[0].RenderControl(__w);
            parameterContainer.Controls[1].RenderControl(__w);
            parameterContainer.Controls[2].RenderControl(__w);
            // The script tags are plain text, not controls, so code-behind cannot find or change
            // them.
            __w.Write("\r\n    <script type=\"text/javascript\" src=\"");
            
            #line 13 "..\..\MasterPages\PopUpMedia.master"
            // jQuery is written out before altavio.js, so altavio.js can use jQuery once it has
            // loaded.
            __w.Write(this.Page.ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js"));
            
            #line default
            #line hidden
            __w.Write("\" ></script>\r\n    <script type=\"text/javascript\" src=\"");
            
            #line 14 "..\..\MasterPages\PopUpMedia.master"
            __w.Write(this.Page.ResolveUrl("~/scripts/altavio.js?rev16382"));
            
            #line default
            #line hidden
            __w.Write("\" ></script>\r\n    ");
            // The page's own "head" content comes after the shared scripts, so scripts on the page
            // can rely on jQuery and altavio.js.
            parameterContainer.Controls[3].RenderControl(__w);
        }

        /// <summary>
        /// Exposes the ScriptManager as MainScriptManager. A page may hold only one ScriptManager,
        /// so content pages using this master must not add another; they can use ScriptManagerProxy
        /// instead.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
            System.Web.UI.ScriptManager @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.ScriptManager)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.ScriptManager))));
            }
            else {
                @__ctrl = new System.Web.UI.ScriptManager();
            }
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            return @__ctrl;
        }
        
        #line 21 "..\..\MasterPages\PopUpMedia.master"

#line default
#line hidden
        
        /// <summary>
        /// Same template lookup as __BuildControlhead, but for the "content" key registered in the
        /// constructor.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ContentPlaceHolder @__BuildControlcontent() {
            System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ContentPlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ContentPlaceHolder();
            }
            this.content = @__ctrl;
            @__ctrl.ID = "content";
            if ((this.ContentTemplates != null)) {
                this.__Template_content = ((System.Web.UI.ITemplate)(this.ContentTemplates[((object)("content"))]));
            }
            if ((this.__Template_content != null)) {
                this.InstantiateInContentPlaceHolder(((System.Web.UI.Control)(@__ctrl)), this.__Template_content);
            }
            return @__ctrl;
        }

        /// <summary>
        /// Wraps the content placeholder in a div with class popup_body, offset 6px from the top.
        /// The div has no ID or field and is reached only through the children of popup_frame.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control5() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.Attributes.Add("class", "popup_body");
            @__ctrl.Attributes.Add("style", "top:6px");
            System.Web.UI.WebControls.ContentPlaceHolder content = this.__BuildControlcontent();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(content);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the close button user control and exposes it through the ButtonClose field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonClose() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonClose = @__ctrl;
            // Attaches the user control to the page before its ID and properties are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonClose";
            // Color, Symbol, SymbolSize and the 30 by 30 size are properties of
            // usercontrols_button_ascx, and that control decides how they are shown.
            @__ctrl.Color = "Red";
            @__ctrl.Symbol = "tmi-cancel";
            @__ctrl.SymbolSize = 10;
            @__ctrl.Width = 30;
            @__ctrl.Height = 30;
            // The click calls manualPostBack in the window's parent browsing context, so the page
            // that contains the popup must define that function.
            @__ctrl.OnClientClick = "parent.manualPostBack();";
            // With validation off, the popup can close even when its content holds invalid input.
            @__ctrl.CausesValidation = false;
            
            #line 25 "..\..\MasterPages\PopUpMedia.master"
            // The tooltip comes from the global resource class "Resource", key CLOSE, in the
            // current culture. A null resource value becomes an empty string through
            // Convert.ToString.
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CLOSE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Places the close button 3px from the bottom and right edges of its nearest positioned
        /// ancestor. The whitespace literals around the button keep the markup's line breaks in the
        /// output.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivButtonClose() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonClose = @__ctrl;
            @__ctrl.ID = "DivButtonClose";
            @__ctrl.Attributes.Add("style", "position:absolute;bottom:3px;right:3px");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 24 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
            global::ASP.usercontrols_button_ascx ButtonClose = this.__BuildControlButtonClose();
            
            #line 25 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(ButtonClose);
            
            #line default
            #line hidden
            
            #line 26 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the frame div, with the body div first and the close-button div after it, so the
        /// button follows the content in document order. Both the class and the ID are
        /// "popup_frame", so CSS and scripts can select it either way.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlpopup_frame() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.popup_frame = @__ctrl;
            @__ctrl.Attributes.Add("class", "popup_frame");
            @__ctrl.ID = "popup_frame";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 22 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.__BuildControl__control5();
            
            #line 23 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 24 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl DivButtonClose = this.__BuildControlDivButtonClose();
            
            #line 27 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(DivButtonClose);
            
            #line default
            #line hidden
            
            #line 28 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line 31 "..\..\MasterPages\PopUpMedia.master"

#line default
#line hidden
        
        #line 30 "..\..\MasterPages\PopUpMedia.master"

#line default
#line hidden
        
        /// <summary>
        /// Builds the form, exposed as MainForm, that holds all body content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlForm @__BuildControlMainForm() {
            System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlForm)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            }
            this.MainForm = @__ctrl;
            @__ctrl.ID = "MainForm";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 20 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            // The ScriptManager is added before popup_frame because controls that use it must come
            // after it in the form.
            System.Web.UI.ScriptManager MainScriptManager = this.__BuildControlMainScriptManager();
            
            #line 21 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(MainScriptManager);
            
            #line default
            #line hidden
            
            #line 22 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl popup_frame = this.__BuildControlpopup_frame();
            
            #line 30 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(popup_frame);
            
            #line default
            #line hidden
            
            #line 31 "..\..\MasterPages\PopUpMedia.master"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the doctype and the opening html tag as one literal, then the head, the opening
        /// body tag, the form, and the closing tags. Everything outside the head and the form is
        /// plain text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(masterpages_popupmedia_master @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://www.w" +
                        "3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n\r\n<html xmlns=\"http://www.w3.o" +
                        "rg/1999/xhtml\">\r\n"));
            System.Web.UI.HtmlControls.HtmlHead @__ctrl1 = this.__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n<body>\r\n    "));
            System.Web.UI.HtmlControls.HtmlForm @__ctrl2 = this.__BuildControlMainForm();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n</body>\r\n</html>"));
        }
        
        #line 31 "..\..\MasterPages\PopUpMedia.master"

#line default
#line hidden
        
        /// <summary>
        /// Runs when the framework initializes the master: the base first, then the string resource
        /// pointer, then the tree build. This order makes the child controls exist before later
        /// events such as Init and Load.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.masterpages_popupmedia_master.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
