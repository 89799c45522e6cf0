/*
 * Builds the server control tree for a pop-up master page tied to ~/MasterPages/PopUpMap.master,
 * and declares a second master-page class for a media pop-up. The constructor reads a string
 * resource into a static field once per type. FrameworkInitialize then points the page at that
 * resource and calls __BuildControlTree. That method assembles the doctype, head, body and form
 * from nested __BuildControl methods; each creates one control, sets its ID and attributes, and
 * hands it to its parent through AddParsedSubObject. Content pages fill the "head" and
 * "ContentPlaceHolder" regions, and the head renders through a delegate that reads its children by
 * position, so the order in which they are added matters.
 */
namespace ASP {
    using System;
    using System.Linq;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.MobileControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// Master page whose whole control tree is built in code; as each control is built it is stored
    /// in a field (AltaVioStyleSheet, head, MainForm and others) and ButtonClose's Click is wired
    /// to ButtonCloseClicked, none of which this class declares itself.
    /// </summary>
    public class masterpages_popupmap_master : MasterPages_PopUpMap {
        
        /// <summary>
        /// Holds the template a content page supplies for the head region; __BuildControlhead
        /// assigns it while the head placeholder is built.
        /// </summary>
        private System.Web.UI.ITemplate __Template_head;
        
        private System.Web.UI.ITemplate __Template_ContentPlaceHolder;
        
        /// <summary>
        /// Shared by every instance of this class: it guards the one-time read of the string
        /// resource into __stringResource.
        /// </summary>
        private static bool __initialized;
        
        private static object __stringResource;


        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        public masterpages_popupmap_master() {
            // Records the app-relative path of the .master file this class renders.
            this.AppRelativeVirtualPath = "~/MasterPages/PopUpMap.master";
            // Only an instance that finds the flag false reads the resource; later instances reuse
            // the static copy, which FrameworkInitialize passes to SetStringResourcePointer.
            if ((global::ASP.masterpages_popupmap_master.__initialized == false)) {
                global::ASP.masterpages_popupmap_master.__stringResource = this.ReadStringResource();
                global::ASP.masterpages_popupmap_master.__initialized = true;
            }
            // Registers the region names content pages may fill; the build methods look up
            // templates for these same regions in ContentTemplates.
            this.ContentPlaceHolders.Add(((object)("head")));
            this.ContentPlaceHolders.Add(((object)("contentplaceholder")));
        }

        /// <summary>
        /// With TemplateInstance.Single the template is instantiated once, so controls declared
        /// inside it can be reached as members of the page rather than per repeated item.
        /// </summary>
        [System.Web.UI.TemplateContainerAttribute(typeof(System.Web.UI.MasterPage))]
        [System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single)]
        public virtual System.Web.UI.ITemplate Template_head {
            get {
                return this.__Template_head;
            }
            // A value set here is replaced in __BuildControlhead whenever ContentTemplates is
            // non-null, by whatever the "head" lookup returns.
            set {
                this.__Template_head = value;
            }
        }

        [System.Web.UI.TemplateContainerAttribute(typeof(System.Web.UI.MasterPage))]
        [System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single)]
        public virtual System.Web.UI.ITemplate Template_ContentPlaceHolder {
            get {
                return this.__Template_ContentPlaceHolder;
            }
            // A value set here is replaced in __BuildControlContentPlaceHolder whenever
            // ContentTemplates is non-null.
            set {
                this.__Template_ContentPlaceHolder = value;
            }
        }


        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.HtmlControls.HtmlTitle __BuildControl__control3() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            // When WebObjectActivator is non-null, the control is obtained from its GetService and
            // cast to HtmlTitle; otherwise it is constructed directly. Every other build method
            // that checks WebObjectActivator takes the same two branches.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTitle)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            }
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.HtmlControls.HtmlLink __BuildControlAltaVioStyleSheet() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            // Keeping the instance in AltaVioStyleSheet lets other members of the page change the
            // link, such as its Href, before it renders.
            this.AltaVioStyleSheet = @__ctrl;
            @__ctrl.ID = "AltaVioStyleSheet";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // The ~ prefix marks a path relative to the application root; HtmlLink resolves it to
            // a client URL when the link is rendered.
            @__ctrl.Href = "~/css/altavio.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ContentPlaceHolder __BuildControlhead() {
            System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ContentPlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ContentPlaceHolder();
            }
            this.head = @__ctrl;
            @__ctrl.ID = "head";
            // ContentTemplates holds the templates from the content page using this master; the
            // "head" key selects the one written for this region.
            if ((this.ContentTemplates != null)) {
                this.__Template_head = ((System.Web.UI.ITemplate)(this.ContentTemplates["head"]));
            }
            // A template supplied by a content page is instantiated inside the placeholder;
            // otherwise the placeholder keeps its default content, which here is only a line break
            // and indentation.
            if ((this.__Template_head != null)) {
                this.InstantiateInContentPlaceHolder(@__ctrl, this.__Template_head);
            }
            else {
                System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
                @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            }
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.HtmlControls.HtmlHead __BuildControl__control2() {
            // The "head" tag name makes this the page's HtmlHead, the control Page.Header exposes.
            System.Web.UI.HtmlControls.HtmlHead @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            // Children are added in a fixed order (title, stylesheet link, head placeholder)
            // because __Render__control2 reads them back as indexes 0, 1 and 2; inserting or
            // reordering a child here shifts those indexes and renders the wrong control.
            System.Web.UI.HtmlControls.HtmlTitle __ctrl1 = this.__BuildControl__control3();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.HtmlControls.HtmlLink __ctrl2 = this.__BuildControlAltaVioStyleSheet();
            @__parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.WebControls.ContentPlaceHolder __ctrl3 = this.__BuildControlhead();
            @__parser.AddParsedSubObject(__ctrl3);
            // The delegate takes over rendering of the head's children, so plain link markup can
            // be written between the server controls.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__Render__control2));
            return @__ctrl;
        }
        
        /// <summary>
        /// Renders the head contents in order: the title, the server-side stylesheet link, literal
        /// links for the tooltip, icon, selection, jQuery UI and Bootstrap stylesheets, a block
        /// from the string resource, and last the content page's head placeholder, which puts
        /// page-specific head markup after all the shared styles.
        /// </summary>
        private void __Render__control2(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            parameterContainer.Controls[0].RenderControl(__w);
            parameterContainer.Controls[1].RenderControl(__w);
            __w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            // ResolveUrl turns each ~ path into a URL the browser can use; with the application at
            // /app, ~/css/jquery.tooltipster/tooltipster.css becomes
            // /app/css/jquery.tooltipster/tooltipster.css, and any query string is kept as
            // written.
            __w.Write(this.Page.ResolveUrl("~/css/jquery.tooltipster/tooltipster.css?rev16382"));
            __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(this.Page.ResolveUrl("~/css/altavio-icons.css?rev16382"));
            __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(this.Page.ResolveUrl("~/css/altavio-disable-selection.css?rev16382"));
            __w.Write("\"/>\r\n    \r\n   \r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(this.Page.ResolveUrl("~/css/jquery/jquery-ui.min-1.11.4.css"));
            __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(this.Page.ResolveUrl("~/css/bootstrap/bootstrap.min.css?rev16382"));
            __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(this.Page.ResolveUrl("~/css/altavio-bootstrap.css?rev16382"));
            __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(this.Page.ResolveUrl("~/css/bootstrap/bootstrap.addon.css?rev16382"));
            // Writes a chunk of the string resource installed by SetStringResourcePointer, so this
            // render method depends on FrameworkInitialize having run.
            this.WriteUTF8ResourceString(__w, 2799, 770, true);
            // Index 2 is the head ContentPlaceHolder, the third child added in
            // __BuildControl__control2.
            parameterContainer.Controls[2].RenderControl(__w);
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.ScriptReference __BuildControl__control5() {
            // Created directly with new, unlike the controls that check WebObjectActivator; only
            // its Path is set.
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery/jquery-2.1.4.min.js";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.ScriptReference __BuildControl__control6() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio-ignore-multiple-postbacks.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.ScriptReference __BuildControl__control7() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.ScriptReference __BuildControl__control8() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.ui/jquery-ui.min-1.11.4.js";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.ScriptReference __BuildControl__control9() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.ui/jquery.ui.touch-punch.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.ScriptReference __BuildControl__control10() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.tooltipster/jquery.tooltipster.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.ScriptReference __BuildControl__control11() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/bootstrap/bootstrap.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control4(System.Web.UI.ScriptReferenceCollection @__ctrl) {
            System.Web.UI.ScriptReference __ctrl1 = this.__BuildControl__control5();
            @__ctrl.Add(__ctrl1);
            System.Web.UI.ScriptReference __ctrl2 = this.__BuildControl__control6();
            @__ctrl.Add(__ctrl2);
            System.Web.UI.ScriptReference __ctrl3 = this.__BuildControl__control7();
            @__ctrl.Add(__ctrl3);
            // jQuery UI has to stay ahead of touch-punch, which extends it.
            System.Web.UI.ScriptReference __ctrl4 = this.__BuildControl__control8();
            @__ctrl.Add(__ctrl4);
            System.Web.UI.ScriptReference __ctrl5 = this.__BuildControl__control9();
            @__ctrl.Add(__ctrl5);
            System.Web.UI.ScriptReference __ctrl6 = this.__BuildControl__control10();
            @__ctrl.Add(__ctrl6);
            System.Web.UI.ScriptReference __ctrl7 = this.__BuildControl__control11();
            @__ctrl.Add(__ctrl7);
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.ScriptManager __BuildControlMainScriptManager() {
            System.Web.UI.ScriptManager @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.ScriptManager)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.ScriptManager))));
            }
            else {
                @__ctrl = new System.Web.UI.ScriptManager();
            }
            // The manager is kept in MainScriptManager so other members of the page can reach it.
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            // The references go into this manager's existing Scripts collection rather than a new
            // one.
            this.__BuildControl__control4(@__ctrl.Scripts);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlpopup_title() {
            // The title div is created empty; the popup_title field is the handle for filling it.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.popup_title = @__ctrl;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "popup_title");
            @__ctrl.ID = "popup_title";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ContentPlaceHolder __BuildControlContentPlaceHolder() {
            System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ContentPlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ContentPlaceHolder();
            }
            this.ContentPlaceHolder = @__ctrl;
            @__ctrl.ID = "ContentPlaceHolder";
            // Same lookup as the head region but under the "ContentPlaceHolder" key; without a
            // matching template the placeholder holds only whitespace.
            if ((this.ContentTemplates != null)) {
                this.__Template_ContentPlaceHolder = ((System.Web.UI.ITemplate)(this.ContentTemplates["ContentPlaceHolder"]));
            }
            if ((this.__Template_ContentPlaceHolder != null)) {
                this.InstantiateInContentPlaceHolder(@__ctrl, this.__Template_ContentPlaceHolder);
            }
            else {
                System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
                @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            }
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private usercontrols_button_ascx __BuildControlButtonClose() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonClose = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // The button's colours, symbol and symbol size of 16 are then set. The tooltip comes
            // from the global resource class "Resource" under BUTTON_CLOSE and becomes an empty
            // string if that entry is null. Click is wired to ButtonCloseClicked.
            @__ctrl.ID = "ButtonClose";
            ((global::UserControls_Button)(@__ctrl)).Color = "4F5D65";
            ((global::UserControls_Button)(@__ctrl)).Symbol = "tmi-cancel";
            ((global::UserControls_Button)(@__ctrl)).SymbolSize = 16;
            ((global::UserControls_Button)(@__ctrl)).SymbolColor = "Red";
            ((global::UserControls_Button)(@__ctrl)).Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CLOSE"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.ButtonCloseClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonClose() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonClose = @__ctrl;
            // The inline style pins the close button to the bottom-right corner of the nearest
            // positioned ancestor.
            @__ctrl.ID = "DivButtonClose";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position:absolute;bottom:0px;right:0px");
            // The whitespace literals around the button reproduce the line breaks and indentation
            // of the page markup.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_button_ascx __ctrl1 = this.__BuildControlButtonClose();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControl__control12() {
            // The body div gets no ID and no field, so it is reachable only through its parent's
            // Controls; it holds the content page's main region followed by the close-button div.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "popup_body");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.ContentPlaceHolder __ctrl1 = this.__BuildControlContentPlaceHolder();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2 = this.__BuildControlDivButtonClose();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlpopup_frame() {
            // The frame stacks the title div above the body div, with whitespace literals between
            // them.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.popup_frame = @__ctrl;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "popup_frame");
            @__ctrl.ID = "popup_frame";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.__BuildControlpopup_title();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2 = this.__BuildControl__control12();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.HtmlControls.HtmlForm __BuildControlMainForm() {
            // The ScriptManager is added as the form's first server control, ahead of the popup
            // frame; a ScriptManager has to sit inside a server form and appear before the
            // controls that use it.
            System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlForm)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            }
            this.MainForm = @__ctrl;
            @__ctrl.ID = "MainForm";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.ScriptManager __ctrl1 = this.__BuildControlMainScriptManager();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2 = this.__BuildControlpopup_frame();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControlTree(masterpages_popupmap_master @__ctrl) {
            // Builds the page onto the master itself: doctype and html tag literals, the head, the
            // opening body tag, the form, and a final literal taken from the string resource.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://www.w3" +
                    ".org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n\r\n<html xmlns=\"http://www.w3.org/" +
                    "1999/xhtml\">\r\n"));
            System.Web.UI.HtmlControls.HtmlHead __ctrl1 = this.__BuildControl__control2();
            @__parser.AddParsedSubObject(__ctrl1);
            // Disabling the context menu and text selection on the body matches the
            // altavio-disable-selection stylesheet loaded in the head.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n<body oncontextmenu=\"return false;\" onselectstart=\"return false;\">\r\n    "));
            System.Web.UI.HtmlControls.HtmlForm __ctrl2 = this.__BuildControlMainForm();
            @__parser.AddParsedSubObject(__ctrl2);
            // This literal is read from the string resource, so SetStringResourcePointer must
            // already have run.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(3569, 412, true));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        protected override void FrameworkInitialize() {
            // The base initialization runs first, then the resource pointer is set, then the tree
            // is built. The tree's resource-based literal needs the pointer, so the last two steps
            // cannot swap.
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.masterpages_popupmap_master.__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}

/// <summary>
/// Master page for a media pop-up that exposes typed Profile and ApplicationInstance accessors,
/// declares fields for its controls, and records access when it loads.
/// </summary>
public class MasterPages_PopUpMedia : System.Web.UI.MasterPage
{

    protected System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            // The cast throws InvalidCastException if the current profile is not a DefaultProfile.
            return (System.Web.Profile.DefaultProfile)this.Context.Profile;
        }
    }

    protected ASP.global_asax ApplicationInstance {
        // The cast throws InvalidCastException if the running application instance is not
        // ASP.global_asax.
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }

    /// <summary>
    /// Declared without initializers, each field stays null until a control is assigned to it.
    /// </summary>
    protected System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    protected System.Web.UI.WebControls.ContentPlaceHolder head;
    protected System.Web.UI.ScriptManager MainScriptManager;
    protected System.Web.UI.WebControls.ContentPlaceHolder content;
    protected ASP.usercontrols_button_ascx ButtonClose;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonClose;
    protected System.Web.UI.HtmlControls.HtmlGenericControl popup_frame;
    protected System.Web.UI.HtmlControls.HtmlForm MainForm;

    protected void Page_Load(object sender, System.EventArgs e)
    {
        // Passes the current Page and Session to Visi2Helper.SetLastAccessed when the master
        // loads.
        Visi2Helper.SetLastAccessed(Page, Session);
    }
}
