/*
 * Builds the server control tree for a popup page that uses a master page and holds two text
 * boxes, a custom validator and Save and Close buttons. The constructor records the page path and,
 * on the first construction only, prepares six file dependencies into static fields that every
 * later instance reuses. FrameworkInitialize then calls __BuildControlTree, which sets the master
 * page and registers two content templates. Each template's build method runs only when its
 * placeholder is instantiated. Those methods create the controls in render order and assign them
 * to the page's fields. Finally the shared dependencies are attached and request input validation
 * is switched on.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_media_config_popupnewsource_aspx
    /// </summary>
    public class panels_computer_media_config_popupnewsource_aspx : global::Panels_Computer_Media_Config_PopUpNewSource, global::System.Web.IHttpHandler {
        
        /// <summary>
        /// Every instance sets AppRelativeVirtualPath. The six-entry dependency list is built and
        /// wrapped only while the static __initialized flag is still false, so later instances skip
        /// that work.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_media_config_popupnewsource_aspx() {
            this.AppRelativeVirtualPath = App.Protection.RuntimeGuard.DecryptString(31102);
            if ((global::ASP.panels_computer_media_config_popupnewsource_aspx.@__initialized == false)) {
                string[] dependencies;
                dependencies = new string [6];
                dependencies[0] = App.Protection.RuntimeGuard.DecryptString(31206);
                dependencies[1] = App.Protection.RuntimeGuard.DecryptString(31310);
                dependencies[2] = App.Protection.RuntimeGuard.DecryptString(31420);
                dependencies[3] = App.Protection.RuntimeGuard.DecryptString(31484);
                dependencies[4] = App.Protection.RuntimeGuard.DecryptString(31554);
                dependencies[5] = App.Protection.RuntimeGuard.DecryptString(31610);
                // The wrapped result is stored before __initialized is set. If
                // GetWrappedFileDependencies throws, the flag stays false and the next
                // construction tries again.
                global::ASP.panels_computer_media_config_popupnewsource_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_media_config_popupnewsource_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// This is the build delegate for the first content template. It adds one literal and
        /// nothing else, and it runs only when the master page instantiates the matching
        /// placeholder.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlBody(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(31672)));
        }
        
        /// <summary>
        /// The page field is assigned before any setup so the code-behind sees this exact instance.
        /// ApplyStyleSheetSkin runs before ID and Width are set, so these explicit values override
        /// any stylesheet-theme skin values.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxName() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxName = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = App.Protection.RuntimeGuard.DecryptString(31718);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// This follows the same pattern as the name box, but the description box is 320 pixels
        /// wide against 200.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescription() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxDescription = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = App.Protection.RuntimeGuard.DecryptString(31744);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(320, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// No ControlToValidate is set. ServerValidate therefore reaches CustomValidation whenever
        /// the page validates, and that handler alone decides IsValid.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CustomValidator @__BuildControlCustomVal() {
            global::System.Web.UI.WebControls.CustomValidator @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CustomValidator();
            this.CustomVal = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = App.Protection.RuntimeGuard.DecryptString(31784);
            @__ctrl.ServerValidate += new System.Web.UI.WebControls.ServerValidateEventHandler(this.CustomValidation);
            return @__ctrl;
        }
        
        /// <summary>
        /// InitializeAsUserControl must run before the properties are set so the button's own child
        /// tree exists. Width is a plain integer on this user control, not a Unit. A server click
        /// is routed to ButtonSaveClicked.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSave() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new ASP.usercontrols_button_ascx();
            this.ButtonSave = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = App.Protection.RuntimeGuard.DecryptString(31806);
            @__ctrl.Color = App.Protection.RuntimeGuard.DecryptString(31830);
            @__ctrl.Text = App.Protection.RuntimeGuard.DecryptString(31846);
            @__ctrl.Width = 105;
            @__ctrl.Tooltip = App.Protection.RuntimeGuard.DecryptString(31868);
            @__ctrl.Click += new System.EventHandler(this.ButtonSaveClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// This wraps the Save button in an HTML element whose tag and single attribute come from
        /// the decrypted strings. Children render in the order added: literal, button, literal.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control7() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(App.Protection.RuntimeGuard.DecryptString(31920));
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(App.Protection.RuntimeGuard.DecryptString(31930), App.Protection.RuntimeGuard.DecryptString(31944));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(32030)));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonSave();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(32062)));
            return @__ctrl;
        }
        
        /// <summary>
        /// OnClientClick supplies script that runs in the browser. CausesValidation=false keeps a
        /// postback from this button from running the CustomValidator. No server Click handler is
        /// attached.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonClose() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new ASP.usercontrols_button_ascx();
            this.ButtonClose = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = App.Protection.RuntimeGuard.DecryptString(32086);
            @__ctrl.Color = App.Protection.RuntimeGuard.DecryptString(32112);
            @__ctrl.Text = App.Protection.RuntimeGuard.DecryptString(32128);
            @__ctrl.Width = 105;
            @__ctrl.OnClientClick = App.Protection.RuntimeGuard.DecryptString(32152);
            @__ctrl.Tooltip = App.Protection.RuntimeGuard.DecryptString(32194);
            @__ctrl.CausesValidation=false;
            return @__ctrl;
        }
        
        /// <summary>
        /// This has the same shape as __control7, but wraps the Close button instead of Save.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control8() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(App.Protection.RuntimeGuard.DecryptString(32218));
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(App.Protection.RuntimeGuard.DecryptString(32228), App.Protection.RuntimeGuard.DecryptString(32242));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(32326)));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonClose();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(32358)));
            return @__ctrl;
        }
        
        /// <summary>
        /// The AddParsedSubObject calls fix the render order: literal, name box, literal,
        /// description box, literal, validator, literal, Save wrapper, literal, Close wrapper,
        /// literal. TextBoxName, TextBoxDescription, CustomVal, ButtonSave and ButtonClose stay
        /// null until this template is instantiated.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(32382)));
            global::System.Web.UI.WebControls.TextBox @__ctrl19;
            @__ctrl19 = this.@__BuildControlTextBoxName();
            @__parser.AddParsedSubObject(@__ctrl19);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(32776)));
            global::System.Web.UI.WebControls.TextBox @__ctrl20;
            @__ctrl20 = this.@__BuildControlTextBoxDescription();
            @__parser.AddParsedSubObject(@__ctrl20);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(33080)));
            global::System.Web.UI.WebControls.CustomValidator @__ctrl21;
            @__ctrl21 = this.@__BuildControlCustomVal();
            @__parser.AddParsedSubObject(@__ctrl21);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(33316)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl22;
            @__ctrl22 = this.@__BuildControl__control7();
            @__parser.AddParsedSubObject(@__ctrl22);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(33462)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl23;
            @__ctrl23 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl23);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(33486)));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_media_config_popupnewsource_aspx @__ctrl) {
            // MasterPageFile is assigned during FrameworkInitialize, ahead of PreInit, which is
            // the last stage at which the page framework accepts a master page change.
            @__ctrl.MasterPageFile = App.Protection.RuntimeGuard.DecryptString(33494);
            this.InitializeCulture();
            // Each AddContentTemplate pairs a placeholder ID with a build delegate. The master
            // page later calls the delegate to fill the placeholder with that ID.
            this.AddContentTemplate(App.Protection.RuntimeGuard.DecryptString(33558), new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlBody)));
            this.AddContentTemplate(App.Protection.RuntimeGuard.DecryptString(33572), new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(App.Protection.RuntimeGuard.DecryptString(33590)));
        }
        
        /// <summary>
        /// Initialize Page
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base initialization runs first, so the control tree is built on an initialized
            // page.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            // This attaches the dependency object that the first constructor prepared and stored
            // statically.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_media_config_popupnewsource_aspx.@__fileDependencies);
            // From here on, reading Form, QueryString or Cookies values that look like markup
            // throws HttpRequestValidationException. Text posted from the two boxes is checked
            // when the page reads it.
            this.Request.ValidateInput();
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            // The value is fixed for this page type. The page framework folds the type hash into
            // view state checking, so posted view state must come from a page reporting the same
            // value.
            return 1418226000;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            // This is the IHttpHandler entry point, and it defers entirely to the base page
            // pipeline.
            base.ProcessRequest(context);
        }

        /// <summary>
        /// The flag is static and shared by every instance in the application domain.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// The field holds the value returned by GetWrappedFileDependencies and is only passed back
        /// to AddWrappedFileDependencies.
        /// </summary>
        private static object @__fileDependencies;
    }
}

#pragma warning restore 1591
