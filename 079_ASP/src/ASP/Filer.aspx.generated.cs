/*
 * Builds the server control tree of a file-manager page and wires its buttons to click handlers
 * inherited from WebFiler.Filer. FrameworkInitialize calls __BuildControlTree, which emits the
 * document shell, the head and a form. The form holds a MultiView with five views: a browsing view
 * inside an UpdatePanel, then rename, new-file, new-folder and upload forms. Builder methods
 * create the controls, store the named ones in inherited fields, set their properties and add
 * their children in markup order, so each parent's child order follows the call order. Two static
 * fields cache the page's file dependency on first construction for reuse by later instances.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    /// <summary>
    /// Serves the page as an HTTP handler. IRequiresSessionState gives request processing read and
    /// write access to session state. The base WebFiler.Filer supplies the control fields and the
    /// click handlers assigned below, because none are declared in this class.
    /// </summary>
    public class panels_computer_media_filer_aspx : global::WebFiler.Filer, System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler {
        
        /// <summary>
        /// Set once the first instance has stored the dependency object, so later constructions
        /// skip building it again. Being static, it is shared by every instance in the application
        /// domain.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the wrapped dependency on the page's own markup file. It is filled in by the
        /// constructor and registered on each instance in FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_media_filer_aspx() {
            string[] dependencies;
            // The app-relative path anchors the page's "~/" URLs, such as the stylesheet Href, and
            // names the page to the framework.
            base.AppRelativeVirtualPath = "~/Panels/Computer/Media/Filer.aspx";
            // Only a construction that finds the flag still false builds the list, so normally
            // just the first request's instance does this work and later instances reuse the
            // stored object.
            if ((global::ASP.panels_computer_media_filer_aspx.@__initialized == false)) {
                dependencies = new string[1];
                dependencies[0] = "~/Panels/Computer/Media/Filer.aspx";
                // GetWrappedFileDependencies converts the one-element path array into the object
                // form that AddWrappedFileDependencies accepts later in FrameworkInitialize.
                global::ASP.panels_computer_media_filer_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_media_filer_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Hides the base Profile with a property typed as DefaultProfile. The explicit cast throws
        /// InvalidCastException if Context.Profile holds an object of another type.
        /// </summary>
        protected new global::System.Web.Profile.DefaultProfile Profile {
            get {
                return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
            }
        }
        
        /// <summary>
        /// Exposes the running application object typed as global_asax. As with Profile, the cast
        /// throws if the application instance is of a different class.
        /// </summary>
        protected global::ASP.global_asax ApplicationInstance {
            get {
                return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
            }
        }
        
        /// <summary>
        /// Creates the title element with no text, so the page title renders empty unless code sets
        /// it later, for example through Page.Title.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control3() {
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            // When a WebObjectActivator is registered, the control comes from its GetService, so a
            // container can supply the instance. The result must be an HtmlTitle: a null result
            // would fail at the first member use, and an object of another type fails the cast.
            // Without an activator, the control is constructed directly. The later builders follow
            // this same rule for their own control types, except the head, which is constructed
            // with new.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlTitle)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTitle();
            }
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the stylesheet link. rel and type go in as raw attributes, while Href goes
        /// through the property, so its "~/" prefix is resolved against the application root when
        /// the link renders.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control4() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            @__ctrl.Attributes["rel"] = "stylesheet";
            @__ctrl.Attributes["type"] = "text/css";
            @__ctrl.Href = "~/css/altavio-table.css?rev16382";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the head element with its tag-name constructor and adds the title first, then the
        /// stylesheet link, which is the order they render in. Unlike the other builders, it never
        /// consults WebObjectActivator.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control2() {
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl = new global::System.Web.UI.HtmlControls.HtmlHead("head");
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl1 = this.@__BuildControl__control3();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl2 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl2);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the ScriptManager. The UpdatePanel in the browsing view cannot work without one
        /// on the page, which is why the form adds it ahead of the MultiView.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptManager @__BuildControlsmPrimary() {
            global::System.Web.UI.ScriptManager @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.ScriptManager)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.ScriptManager))));
            }
            else {
                @__ctrl = new global::System.Web.UI.ScriptManager();
            }
            // The inherited field is assigned here so base-class code can reach the ScriptManager
            // directly. The ID is what the control is known by in the rendered page.
            this.smPrimary = @__ctrl;
            @__ctrl.ID = "smPrimary";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the title label of the browsing view's button bar. No Text is set here, so it
        /// renders empty unless code elsewhere assigns it through lblRoot.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControllblRoot() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.lblRoot = @__ctrl;
            // The controls built through the UpdatePanel template set TemplateControl to this
            // page, tying them to the page for resource and URL resolution even though they are
            // created inside the template container. The controls added straight into the tree
            // further down do not set it.
            @__ctrl.TemplateControl = this;
            // The skin from the page's StyleSheetTheme is applied before the explicit properties,
            // so the ID and CssClass set after it override any matching skin value. Moving this
            // call below them would let the skin win instead.
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "lblRoot";
            @__ctrl.CssClass = "title";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Back button, which starts hidden. A control with Visible false emits no
        /// markup at all, so the button appears only after code elsewhere sets btnReturn.Visible to
        /// true.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnReturn() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnReturn = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnReturn";
            // CausesValidation is off, so this button posts back even while a required field on
            // the page is blank. The Save buttons leave it on.
            @__ctrl.CausesValidation = false;
            @__ctrl.CssClass = "buttonSml";
            @__ctrl.Visible = false;
            // The caption is read from the global resource file "Resource" under BUTTON_BACK for
            // the current UI culture. A missing entry returns null, and Convert.ToString turns
            // null into an empty caption rather than throwing.
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_BACK"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Removing the handler before adding it keeps exactly one subscription of
            // btnReturn_Click on this control. Without the removal, running the builder twice for
            // the same instance would make one click call the handler twice.
            @__ctrl.Click -= new global::System.EventHandler(this.btnReturn_Click);
            @__ctrl.Click += new global::System.EventHandler(this.btnReturn_Click);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Home button. Like Back, it starts hidden and posts without validation; its
        /// caption key is BUTTON_HOME and its click goes to btnHome_Click.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnHome() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnHome = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnHome";
            @__ctrl.CausesValidation = false;
            @__ctrl.CssClass = "buttonSml";
            @__ctrl.Visible = false;
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_HOME"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.btnHome_Click);
            @__ctrl.Click += new global::System.EventHandler(this.btnHome_Click);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the New file button. It has no Visible setting, so it keeps the default of true
        /// and shows from the first render; its click goes to btnNewFile_Click.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnNewFile() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnNewFile = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnNewFile";
            @__ctrl.CausesValidation = false;
            @__ctrl.CssClass = "buttonSml";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NEW_FILE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.btnNewFile_Click);
            @__ctrl.Click += new global::System.EventHandler(this.btnNewFile_Click);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the New folder button, visible from the start. Its caption comes from
        /// BUTTON_NEW_FOLDER and its click goes to btnNewFolder_Click.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnNewFolder() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnNewFolder = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnNewFolder";
            // No validator in this tree sets a ValidationGroup, so all of them share the default
            // group. Turning validation off here keeps those validators from blocking this
            // navigation button.
            @__ctrl.CausesValidation = false;
            @__ctrl.CssClass = "buttonSml";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NEW_FOLDER"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.btnNewFolder_Click);
            @__ctrl.Click += new global::System.EventHandler(this.btnNewFolder_Click);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the button that opens the upload form. Its caption key, BUTTON_UPLOAD_FILE, is
        /// also used as the upload panel's heading, while the panel's own submit button uses
        /// BUTTON_UPLOAD.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnUpload() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnUpload = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnUpload";
            @__ctrl.CausesValidation = false;
            @__ctrl.CssClass = "buttonSml";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_UPLOAD_FILE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.btnUpload_Click);
            @__ctrl.Click += new global::System.EventHandler(this.btnUpload_Click);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the placeholder below the button bar. It gets no children here and renders
        /// nothing unless controls are added to it at run time. It sets TemplateControl like the
        /// rest of the template but does not call ApplyStyleSheetSkin.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlphDisplay() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.phDisplay = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "phDisplay";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the UpdatePanel's content container when the panel instantiates its template. A
        /// literal opens the div with id "buttons", the title label and five buttons follow with
        /// line-break literals between them, the div closes, and the placeholder comes last.
        /// Because this runs only when the template is instantiated, the fields lblRoot through
        /// phDisplay stay null until then.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Literal markup and server controls go in strictly in document order. Moving one of
            // the calls moves where that control renders relative to the surrounding div.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n<div id=\"buttons\">\r\n"));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControllblRoot();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.WebControls.Button @__ctrl2 = this.@__BuildControlbtnReturn();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.WebControls.Button @__ctrl3 = this.@__BuildControlbtnHome();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.WebControls.Button @__ctrl4 = this.@__BuildControlbtnNewFile();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.WebControls.Button @__ctrl5 = this.@__BuildControlbtnNewFolder();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.WebControls.Button @__ctrl6 = this.@__BuildControlbtnUpload();
            @__parser.AddParsedSubObject(@__ctrl6);
            // This literal closes the button div, so phDisplay, added next, renders after the bar
            // rather than inside it.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n</div>\r\n"));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl7 = this.@__BuildControlphDisplay();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// Builds the UpdatePanel. Its content is not created here but wrapped as a template of
        /// __BuildControl__control5, which the panel runs itself. By default, a postback from a
        /// button inside the panel is handled as a partial update that re-renders only this panel's
        /// content.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControlupPrimary() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.upPrimary = @__ctrl;
            // CompiledTemplateBuilder adapts the method to ITemplate. When the template is
            // instantiated, the panel's content container is passed as the method's parameter and
            // receives the children.
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            @__ctrl.ID = "upPrimary";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first view of the MultiView, index 0. Its only server child is the
        /// UpdatePanel holding the file browser and its button bar.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.View @__BuildControlvView() {
            global::System.Web.UI.WebControls.View @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.View)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.View))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.View();
            }
            this.vView = @__ctrl;
            @__ctrl.ID = "vView";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.UpdatePanel @__ctrl1 = this.@__BuildControlupPrimary();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the heading label of the rename table, exposed through lblRename. The builder
        /// gives it no text, so code elsewhere has to supply the heading.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControllblRename() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.lblRename = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "lblRename";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the validator that requires a rename value. RequiredFieldValidator trims the
        /// value before comparing, so a name such as "   " fails just like an empty box.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.RequiredFieldValidator @__BuildControlrfvRename() {
            global::System.Web.UI.WebControls.RequiredFieldValidator @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.RequiredFieldValidator)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.RequiredFieldValidator))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.RequiredFieldValidator();
            }
            this.rfvRename = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "rfvRename";
            // ControlToValidate is an ID string that is resolved when validation runs, within the
            // same naming container. txtRename must keep this ID: if no control with this ID
            // exists, the validator throws instead of skipping the check.
            @__ctrl.ControlToValidate = "txtRename";
            // On failure, focus moves to txtRename, so the user lands in the box that needs a
            // value.
            @__ctrl.SetFocusOnError = true;
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The literal child becomes the validator's inline Text, an asterisk and a space shown
            // where the validator sits. ErrorMessage, set next, is the text that valSummary lists.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("*&nbsp;"));
            // MSG_ERR_NAME_CANNOT_BE_EMPTY is the same message key used by the new-file and
            // new-folder validators.
            @__ctrl.ErrorMessage = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "MSG_ERR_NAME_CANNOT_BE_EMPTY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an unnamed label with the CONFIG_INSERT_NEW_NAME prompt. It has no ID and no
        /// field, so code can reach it only by walking the panel's children.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control6() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INSERT_NEW_NAME"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the colon that follows the prompt as a separate label. The colon is the fixed
        /// string ":" rather than a resource, so it is the same in every culture.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control7() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the rename text box, 35 characters wide through Columns. Its ID is the value
        /// rfvRename names, so changing one without the other breaks validation.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControltxtRename() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.txtRename = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "txtRename";
            @__ctrl.Columns = 35;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the rename Cancel button. It shares the Cancel handler with the new-file,
        /// new-folder and upload Cancel buttons, so that handler receives any of the four as its
        /// sender.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnRenameCancel() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnRenameCancel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnRenameCancel";
            // Cancel skips validation, so the user can leave the form while the name box is still
            // blank.
            @__ctrl.CausesValidation = false;
            @__ctrl.CssClass = "button";
            // With UseSubmitBehavior false, the button renders as a plain button that posts back
            // through the __doPostBack script. Pressing Enter in the text box therefore does not
            // trigger Cancel; the panel's DefaultButton sends Enter to Save instead.
            @__ctrl.UseSubmitBehavior = false;
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CANCEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.Cancel);
            @__ctrl.Click += new global::System.EventHandler(this.Cancel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the rename Save button. CausesValidation keeps its default of true, so
        /// Page.Validate runs before btnRenameSave_Click. Client-side script stops the submit when
        /// the name is blank, but if the post still arrives, the handler runs with Page.IsValid
        /// false.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnRenameSave() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnRenameSave = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnRenameSave";
            @__ctrl.CssClass = "button";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_SAVE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.btnRenameSave_Click);
            @__ctrl.Click += new global::System.EventHandler(this.btnRenameSave_Click);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the rename panel. It renders as a div containing a table with three parts: a
        /// header row holding lblRename, a body row with the validator, prompt, colon and text box,
        /// and a footer row with Cancel and then Save.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlpnlRename() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.pnlRename = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "pnlRename";
            // DefaultButton names btnRenameSave by ID. It must identify a button control inside
            // this panel; otherwise the panel throws when it renders.
            @__ctrl.DefaultButton = "btnRenameSave";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n<table border=\"0\" cellpadding=\"5\" cellspacing=\"0\">\r\n<thead>\r\n<tr>\r\n\t<td colspan=\"2\" class=\"header\">"));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControllblRename();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("</td>\t\r\n</tr>\r\n</thead>\r\n<tbody>\r\n<tr>\r\n\t<td>"));
            global::System.Web.UI.WebControls.RequiredFieldValidator @__ctrl2 = this.@__BuildControlrfvRename();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl3);
            global::System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControl__control7();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" </td>\r\n\t<td>"));
            global::System.Web.UI.WebControls.TextBox @__ctrl5 = this.@__BuildControltxtRename();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("</td>\r\n</tr>\r\n</tbody>\r\n<tfoot>\r\n<tr>\r\n\t<td align=\"right\" colspan=\"2\">\r\n\t\t"));
            global::System.Web.UI.WebControls.Button @__ctrl6 = this.@__BuildControlbtnRenameCancel();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\t\t"));
            global::System.Web.UI.WebControls.Button @__ctrl7 = this.@__BuildControlbtnRenameSave();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" \r\n\t</td>\r\n</tr>\r\n</tfoot>\r\n</table>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the MultiView's second view, index 1, whose only server child is the rename
        /// panel.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.View @__BuildControlvRename() {
            global::System.Web.UI.WebControls.View @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.View)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.View))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.View();
            }
            this.vRename = @__ctrl;
            @__ctrl.ID = "vRename";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlpnlRename();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the unnamed heading label of the new-file panel. Its text comes from
        /// CONFIG_INSERT_NEW_FILE, and the rename table uses a named label in this position
        /// instead.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control8() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INSERT_NEW_FILE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the required check on txtNewFile. A blank or whitespace-only name fails, shows
        /// the asterisk, moves focus to the box and adds the shared empty-name message to
        /// valSummary.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.RequiredFieldValidator @__BuildControlrfvNewFile() {
            global::System.Web.UI.WebControls.RequiredFieldValidator @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.RequiredFieldValidator)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.RequiredFieldValidator))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.RequiredFieldValidator();
            }
            this.rfvNewFile = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "rfvNewFile";
            @__ctrl.ControlToValidate = "txtNewFile";
            @__ctrl.SetFocusOnError = true;
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("*&nbsp;"));
            @__ctrl.ErrorMessage = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "MSG_ERR_NAME_CANNOT_BE_EMPTY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the prompt label for the new file's name. It reuses CONFIG_INSERT_NEW_NAME, the
        /// same key used by the rename and new-folder prompts.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control9() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INSERT_NEW_NAME"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the colon label that follows the new-file prompt. It is separate from the prompt,
        /// so the resource text itself carries no colon.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control10() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the text box for the new file's name, 35 characters wide. rfvNewFile finds it by
        /// the ID set here, and code elsewhere reaches it through the inherited txtNewFile field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControltxtNewFile() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.txtNewFile = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "txtNewFile";
            @__ctrl.Columns = 35;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the new-file Cancel button. It is exempt from validation and renders as a script
        /// button, so a blank name does not keep the user from leaving and Enter does not trigger
        /// it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnNewFileCancel() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnNewFileCancel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnNewFileCancel";
            @__ctrl.CausesValidation = false;
            @__ctrl.CssClass = "button";
            @__ctrl.UseSubmitBehavior = false;
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CANCEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.Cancel);
            @__ctrl.Click += new global::System.EventHandler(this.Cancel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the new-file Save button. Enter inside pnlNewFile triggers it through
        /// DefaultButton, and validation runs before btnNewFileSave_Click is called.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnNewFileSave() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnNewFileSave = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnNewFileSave";
            @__ctrl.CssClass = "button";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_SAVE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.btnNewFileSave_Click);
            @__ctrl.Click += new global::System.EventHandler(this.btnNewFileSave_Click);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the new-file panel with the same table layout as the rename panel, except that
        /// its heading is a fixed resource label rather than a named label that code can change.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlpnlNewFile() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.pnlNewFile = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "pnlNewFile";
            // Enter anywhere in this panel submits btnNewFileSave, which must stay a button inside
            // this panel.
            @__ctrl.DefaultButton = "btnNewFileSave";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n<table border=\"0\" cellpadding=\"5\" cellspacing=\"0\">\r\n<thead>\r\n<tr>\r\n\t<td colspan=\"2\" class=\"header\">\r\n\t   "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" \r\n\t</td>\r\n</tr>\r\n</thead>\r\n<tbody>\r\n<tr>\r\n\t<td>"));
            global::System.Web.UI.WebControls.RequiredFieldValidator @__ctrl2 = this.@__BuildControlrfvNewFile();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n          "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control9();
            @__parser.AddParsedSubObject(@__ctrl3);
            global::System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControl__control10();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("</td>\r\n\t<td>"));
            global::System.Web.UI.WebControls.TextBox @__ctrl5 = this.@__BuildControltxtNewFile();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("</td>\r\n</tr>\r\n</tbody>\r\n<tfoot>\r\n<tr>\r\n\t<td align=\"right\" colspan=\"2\">\r\n\t\t"));
            global::System.Web.UI.WebControls.Button @__ctrl6 = this.@__BuildControlbtnNewFileCancel();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\t\t"));
            global::System.Web.UI.WebControls.Button @__ctrl7 = this.@__BuildControlbtnNewFileSave();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\t</td>\r\n</tr>\r\n</tfoot>\r\n</table>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the MultiView's third view, index 2, whose only server child is the new-file
        /// panel.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.View @__BuildControlvNewFile() {
            global::System.Web.UI.WebControls.View @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.View)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.View))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.View();
            }
            this.vNewFile = @__ctrl;
            @__ctrl.ID = "vNewFile";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlpnlNewFile();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the heading label of the new-folder panel, with its text taken from
        /// CONFIG_INSERT_NEW_FOLDER.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control11() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INSERT_NEW_FOLDER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the required check on txtNewFolder. The validator is the same kind as for rename
        /// and new file: a trimmed empty value fails, focus moves to the box, and the shared
        /// empty-name message is shown.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.RequiredFieldValidator @__BuildControlrfvNewFolder() {
            global::System.Web.UI.WebControls.RequiredFieldValidator @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.RequiredFieldValidator)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.RequiredFieldValidator))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.RequiredFieldValidator();
            }
            this.rfvNewFolder = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "rfvNewFolder";
            @__ctrl.ControlToValidate = "txtNewFolder";
            @__ctrl.SetFocusOnError = true;
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("*&nbsp;"));
            @__ctrl.ErrorMessage = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "MSG_ERR_NAME_CANNOT_BE_EMPTY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the new-folder prompt from CONFIG_INSERT_NEW_NAME.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control12() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INSERT_NEW_NAME"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the colon label that follows the new-folder prompt.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control13() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the text box for the folder name, 35 characters wide. Its ID must match the
        /// ControlToValidate of rfvNewFolder.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControltxtNewFolder() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.txtNewFolder = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "txtNewFolder";
            @__ctrl.Columns = 35;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the new-folder Cancel button, which goes to the shared Cancel handler without
        /// validation and cannot be triggered by Enter.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnNewFolderCancel() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnNewFolderCancel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnNewFolderCancel";
            @__ctrl.CausesValidation = false;
            @__ctrl.CssClass = "button";
            @__ctrl.UseSubmitBehavior = false;
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CANCEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.Cancel);
            @__ctrl.Click += new global::System.EventHandler(this.Cancel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the new-folder Save button. It validates first and then calls
        /// btnNewFolderSave_Click; pnlNewFolder routes Enter to it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnNewFolderSave() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnNewFolderSave = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnNewFolderSave";
            @__ctrl.CssClass = "button";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_SAVE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.btnNewFolderSave_Click);
            @__ctrl.Click += new global::System.EventHandler(this.btnNewFolderSave_Click);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the new-folder panel, with the same three-row table as the new-file panel and its
        /// own heading, validator, text box and buttons.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlpnlNewFolder() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.pnlNewFolder = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "pnlNewFolder";
            @__ctrl.DefaultButton = "btnNewFolderSave";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n<table border=\"0\" cellpadding=\"5\" cellspacing=\"0\">\r\n<thead>\r\n<tr>\r\n\t<td colspan=\"2\" class=\"header\">\r\n\t   "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control11();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" \r\n\t</td>\r\n</tr>\r\n</thead>\r\n<tbody>\r\n<tr>\r\n\t<td>"));
            global::System.Web.UI.WebControls.RequiredFieldValidator @__ctrl2 = this.@__BuildControlrfvNewFolder();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n          "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control12();
            @__parser.AddParsedSubObject(@__ctrl3);
            global::System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("</td>\r\n\t<td>"));
            global::System.Web.UI.WebControls.TextBox @__ctrl5 = this.@__BuildControltxtNewFolder();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("</td>\r\n</tr>\r\n</tbody>\r\n<tfoot>\r\n<tr>\r\n\t<td align=\"right\" colspan=\"2\">\r\n\t\t"));
            global::System.Web.UI.WebControls.Button @__ctrl6 = this.@__BuildControlbtnNewFolderCancel();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\t\t"));
            global::System.Web.UI.WebControls.Button @__ctrl7 = this.@__BuildControlbtnNewFolderSave();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\t</td>\r\n</tr>\r\n</tfoot>\r\n</table>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the MultiView's fourth view, index 3. It is named vFolder and holds the
        /// new-folder panel.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.View @__BuildControlvFolder() {
            global::System.Web.UI.WebControls.View @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.View)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.View))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.View();
            }
            this.vFolder = @__ctrl;
            @__ctrl.ID = "vFolder";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlpnlNewFolder();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the upload panel's heading, reusing BUTTON_UPLOAD_FILE, the caption of the bar
        /// button that opens this form.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control14() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_UPLOAD_FILE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the check that a file was chosen. FileUpload exposes FileName as its validation
        /// property, so an upload posted with no file selected fails, and
        /// MSG_ERR_PLEASE_SELECT_FILE appears in the summary.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.RequiredFieldValidator @__BuildControlrfvUpload() {
            global::System.Web.UI.WebControls.RequiredFieldValidator @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.RequiredFieldValidator)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.RequiredFieldValidator))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.RequiredFieldValidator();
            }
            this.rfvUpload = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "rfvUpload";
            @__ctrl.ControlToValidate = "fuUpload";
            @__ctrl.SetFocusOnError = true;
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("*&nbsp;"));
            @__ctrl.ErrorMessage = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "MSG_ERR_PLEASE_SELECT_FILE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the file input, 400 pixels wide through a pixel Unit. When shown, FileUpload
        /// switches the form to multipart encoding. Because vUpload sits outside the UpdatePanel,
        /// its Save posts the whole page, which a file upload needs since partial updates do not
        /// carry file content.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.FileUpload @__BuildControlfuUpload() {
            global::System.Web.UI.WebControls.FileUpload @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.FileUpload)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.FileUpload))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.FileUpload();
            }
            this.fuUpload = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "fuUpload";
            @__ctrl.CssClass = "button";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(400D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the upload Cancel button, which goes to the shared Cancel handler without
        /// requiring a file to be chosen.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnUploadCancel() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnUploadCancel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnUploadCancel";
            @__ctrl.CausesValidation = false;
            @__ctrl.CssClass = "button";
            @__ctrl.UseSubmitBehavior = false;
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CANCEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.Cancel);
            @__ctrl.Click += new global::System.EventHandler(this.Cancel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the upload submit button, captioned from BUTTON_UPLOAD. Validation, including the
        /// check for a chosen file, runs before btnUploadSave_Click.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlbtnUploadSave() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.btnUploadSave = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "btnUploadSave";
            @__ctrl.CssClass = "button";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_UPLOAD"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click -= new global::System.EventHandler(this.btnUploadSave_Click);
            @__ctrl.Click += new global::System.EventHandler(this.btnUploadSave_Click);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the upload panel. Its table has a single column with a heading row, then the
        /// validator and the file input, then Cancel and Upload, so no colspan is needed.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlpnlUpload() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.pnlUpload = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "pnlUpload";
            // Enter inside this panel submits btnUploadSave rather than the first button on the
            // form.
            @__ctrl.DefaultButton = "btnUploadSave";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n<table border=\"0\" cellpadding=\"5\" cellspacing=\"0\">\r\n<thead>\r\n<tr>\r\n\t<td class=\"header\">\r\n\t    "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control14();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" \r\n\t</td>\r\n</tr>\r\n</thead>\r\n<tbody>\r\n<tr>\r\n\t<td>\r\n\t\t"));
            global::System.Web.UI.WebControls.RequiredFieldValidator @__ctrl2 = this.@__BuildControlrfvUpload();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\t\t"));
            global::System.Web.UI.WebControls.FileUpload @__ctrl3 = this.@__BuildControlfuUpload();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\t</td>\r\n</tr>\r\n</tbody>\r\n<tfoot>\r\n<tr>\r\n\t<td align=\"right\">\r\n\t\t"));
            global::System.Web.UI.WebControls.Button @__ctrl4 = this.@__BuildControlbtnUploadCancel();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\t\t"));
            global::System.Web.UI.WebControls.Button @__ctrl5 = this.@__BuildControlbtnUploadSave();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\t</td>\r\n</tr>\r\n</tfoot>\r\n</table>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the MultiView's fifth and last view, index 4, holding the upload panel.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.View @__BuildControlvUpload() {
            global::System.Web.UI.WebControls.View @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.View)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.View))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.View();
            }
            this.vUpload = @__ctrl;
            @__ctrl.ID = "vUpload";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.@__BuildControlpnlUpload();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the MultiView. View indices follow the order of the calls below: vView is 0,
        /// vRename is 1, vNewFile is 2, vFolder is 3 and vUpload is 4. ActiveViewIndex is not set
        /// here, and its default of -1 shows no view until code selects one. Reordering these calls
        /// changes which index opens which form.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.MultiView @__BuildControlmvFiler() {
            global::System.Web.UI.WebControls.MultiView @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.MultiView)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.MultiView))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.MultiView();
            }
            this.mvFiler = @__ctrl;
            @__ctrl.ID = "mvFiler";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // MultiView keeps only View controls as children; the whitespace literals between the
            // views do not become views or shift the indices.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
            global::System.Web.UI.WebControls.View @__ctrl1 = this.@__BuildControlvView();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
            global::System.Web.UI.WebControls.View @__ctrl2 = this.@__BuildControlvRename();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
            global::System.Web.UI.WebControls.View @__ctrl3 = this.@__BuildControlvNewFile();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
            global::System.Web.UI.WebControls.View @__ctrl4 = this.@__BuildControlvFolder();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
            global::System.Web.UI.WebControls.View @__ctrl5 = this.@__BuildControlvUpload();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the summary that lists the ErrorMessage of each failing validator. It sits
        /// outside the MultiView, so it serves whichever form is shown, and outside the
        /// UpdatePanel, so partial updates from the browsing view do not re-render it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ValidationSummary @__BuildControlvalSummary() {
            global::System.Web.UI.WebControls.ValidationSummary @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ValidationSummary)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ValidationSummary))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ValidationSummary();
            }
            this.valSummary = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "valSummary";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the page's single server form. The ScriptManager comes first, then the MultiView
        /// and then the summary, matching the order they render in.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlForm @__BuildControlform1() {
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlForm)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlForm();
            }
            this.form1 = @__ctrl;
            @__ctrl.ID = "form1";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.ScriptManager @__ctrl1 = this.@__BuildControlsmPrimary();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.WebControls.MultiView @__ctrl2 = this.@__BuildControlmvFiler();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.WebControls.ValidationSummary @__ctrl3 = this.@__BuildControlvalSummary();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the whole page: the doctype and html literals, the head, the body literal, the
        /// form and the closing tags, all added to the page in that order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_media_filer_aspx @__ctrl) {
            // Culture is set before any control is built, because the builders read resource
            // captions immediately, and those lookups use the culture chosen here.
            this.InitializeCulture();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://" +
                        "www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n<html xmlns=\"http://www.w3.org/" +
                        "1999/xhtml\" >\r\n"));
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl1 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n<body class=\"bgcolorCCCCCC\">\r\n"));
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl2 = this.@__BuildControlform1();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n</body>\r\n</html>"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base class initialises first, so its setup is in place before the tree is built.
            base.FrameworkInitialize();
            // The tree is built during FrameworkInitialize, so the inherited fields outside the
            // UpdatePanel template are set before the Init phase. The template's own controls
            // arrive later, when the panel instantiates its template.
            this.@__BuildControlTree(this);
            // Registers the markup file stored by the constructor as a dependency of this page
            // instance.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_media_filer_aspx.@__fileDependencies);
            // ValidateInput turns on request validation for the form, query string and cookies.
            // The checks run when those collections are first read, and input that looks like
            // markup then raises HttpRequestValidationException.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed hash for this page type. ASP.NET mixes this value into view state
        /// validation, so the value posted back must come from a page built from the same tree.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return -2144669178;
        }
        
        /// <summary>
        /// Passes the request to the base page, which runs the full page life cycle, including
        /// FrameworkInitialize above.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
