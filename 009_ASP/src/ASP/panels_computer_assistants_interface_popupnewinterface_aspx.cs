/*
 * Builds the server-side control tree for a pop-up form that creates a new interface entry: a name
 * box with a required check, a description box, a one-row type list, a duplicate-name validator,
 * and save and cancel buttons. FrameworkInitialize drives the build: it sets the master page,
 * registers a help template and a body template, attaches file dependencies and turns on request
 * validation. The master page later runs the template builders. The body builder calls each
 * control helper in markup order and interleaves literal text. Each helper stores its control in
 * the matching inherited field so the handlers can read it, and the dependency list is computed
 * once and kept in static fields shared by all instances.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    ///panels_computer_assistants_interface_popupnewinterface_aspx 的 AppRelativeVirtualPath
    ///</summary>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class panels_computer_assistants_interface_popupnewinterface_aspx : global::Panels_Computer_Assistants_Interface_PopUpNewInterface, global::System.Web.IHttpHandler {
        
        /// <summary>
        /// Becomes true after the first constructor has filled __fileDependencies; later
        /// constructors see true and skip that setup.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Wrapped dependency list built once and kept as an untyped object; FrameworkInitialize
        /// hands the same value to every instance.
        /// </summary>
        private static object @__fileDependencies;
        
        /// <summary>
        ///panels_computer_assistants_interface_popupnewinterface_aspx 构造函数
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_interface_popupnewinterface_aspx() {
            ((global::System.Web.UI.TemplateControl)(this)).AppRelativeVirtualPath = "~/Panels/Computer-Assistants/Interface/PopUpNewInterface.aspx";
            // Each construction checks the flag, but only a construction that finds it false
            // builds the list.
            if ((global::ASP.panels_computer_assistants_interface_popupnewinterface_aspx.@__initialized == false)) {
                string[] dependencies;
                // Six slots filled in the order shown: the page itself, the master page twice and
                // the button user control three times; the repeats are kept as given.
                dependencies = new string [6];
                dependencies[0] = "~/Panels/Computer-Assistants/Interface/PopUpNewInterface.aspx";
                dependencies[1] = "~/CascadingStyleSheet.master";
                dependencies[2] = "~/CascadingStyleSheet.master";
                dependencies[3] = "~/UserControls/Button.ascx";
                dependencies[4] = "~/UserControls/Button.ascx";
                dependencies[5] = "~/UserControls/Button.ascx";
                // GetWrappedFileDependencies turns the virtual paths into the form that
                // AddWrappedFileDependencies takes later, and the cast lets it sit in the
                // object-typed static field.
                global::ASP.panels_computer_assistants_interface_popupnewinterface_aspx.@__fileDependencies = ((object)(this.GetWrappedFileDependencies(dependencies)));
                // The flag is set only after the field is assigned, so a construction that reads
                // true also finds the dependencies stored.
                global::ASP.panels_computer_assistants_interface_popupnewinterface_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        ///BuildControlTree 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The help placeholder gets nothing but a whitespace literal, so this page adds no
            // help content.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        ///BuildControlTextBoxName 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxName() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            // Putting the control in the inherited field lets CustomValidation and
            // ButtonSaveClicked read TextBoxName.Text on postback.
            this.TextBoxName = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The skin is applied before ID and Width are set, so the values assigned below take
            // precedence over any theme values.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxName";
            // The name box is 120 pixels wide, narrower than the 300-pixel description box and
            // type list.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(120D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        ///BuildControlreqName 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.RequiredFieldValidator @__BuildControlreqName() {
            global::System.Web.UI.WebControls.RequiredFieldValidator @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.RequiredFieldValidator();
            this.reqName = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "reqName";
            // This ID string has to match the ID given to the name box; if one is renamed without
            // the other, the validator cannot find its target.
            @__ctrl.ControlToValidate = "TextBoxName";
            // Only an asterisk is shown next to the box when the name is empty.
            @__ctrl.ErrorMessage = "*";
            // On failure, focus moves to the name box.
            @__ctrl.SetFocusOnError = true;
            return @__ctrl;
        }
        
        /// <summary>
        ///BuildControlTextBoxDescription 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescription() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxDescription = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxDescription";
            // The description has no validator, so an empty description is passed on to
            // InstantiateFromTemplate unchanged.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(300D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        ///BuildControlListBoxType 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxType() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxType = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxType";
            // One visible row with single selection shows one entry at a time. FillListbox adds
            // the items on the first load only, and ButtonSaveClicked does nothing while
            // SelectedValue is empty.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(300D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        ///BuildControlcusCustom 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CustomValidator @__BuildControlcusCustom() {
            global::System.Web.UI.WebControls.CustomValidator @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.CustomValidator();
            this.cusCustom = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "cusCustom";
            // The German message says that an operating unit with the same name already exists.
            // ControlToValidate is not set, so ServerValidate runs even when the name box is
            // empty.
            @__ctrl.ErrorMessage = "Es ist bereits eine Bedieneinheit mit gleichem Namen vorhanden.";
            // CustomValidation decides validity by looking for an existing folder with the
            // converted name.
            @__ctrl.ServerValidate += new global::System.Web.UI.WebControls.ServerValidateEventHandler(this.CustomValidation);
            return @__ctrl;
        }
        
        /// <summary>
        ///BuildControlButtonSave 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSave() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonSave = @__ctrl;
            // A user control is tied to the page through InitializeAsUserControl rather than
            // through the TemplateControl assignment and skin call used for the standard controls.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonSave";
            @__ctrl.Color = "Green";
            // The label means "Apply". Color, Width and Tooltip are properties of the button user
            // control.
            @__ctrl.Text = "Übernehmen";
            @__ctrl.Width = 105;
            @__ctrl.Tooltip = "Die geänderten Einstellungen übernehmen";
            // A click posts back to ButtonSaveClicked. Unlike ButtonClose, CausesValidation is
            // left unset here.
            @__ctrl.Click += new global::System.EventHandler(this.ButtonSaveClicked);
            return @__ctrl;
        }
        
        /// <summary>
        ///BuildControl__control2 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control2() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // Wraps the save button in a paragraph with class form_buttons, with whitespace
            // literals on each side.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("p");
            @__ctrl.TemplateControl = this;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "form_buttons");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            // The helper also sets this.ButtonSave before the button is added as a child.
            global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonSave();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        ///BuildControlButtonClose 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonClose() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonClose = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonClose";
            @__ctrl.Color = "Light-Gray";
            @__ctrl.Text = "Abbrechen";
            @__ctrl.Width = 105;
            // The script closes the pop-up window in the browser, and returning false stops the
            // postback, so no server handler is attached.
            @__ctrl.OnClientClick = "javascript:self.close(); return false;";
            @__ctrl.Tooltip = "Die Anzeige schliessen und alle evetuell gemachten Änderungen verwerfen";
            // Stops this button from triggering the required-name check when it is clicked.
            @__ctrl.CausesValidation = false;
            return @__ctrl;
        }
        
        /// <summary>
        ///BuildControl__control3 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control3() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // A second form_buttons paragraph that holds only the cancel button.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("p");
            @__ctrl.TemplateControl = this;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "form_buttons");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonClose();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        ///BuildControl0 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control0(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Opens the body with the heading ("New... operating unit") and the "Name:" label. The
            // order of AddParsedSubObject calls fixes the render order of everything below.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n    <h1>Neu... Bedieneinheit</h1>\r\n\r\n    <p>\r\n        Name:\r\n        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxName();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            // The required-name validator is added directly after the name box, so its asterisk
            // renders beside it.
            global::System.Web.UI.WebControls.RequiredFieldValidator @__ctrl2 = this.@__BuildControlreqName();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </p>\r\n    <p>\r\n        Beschreibung:\r\n        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl3 = this.@__BuildControlTextBoxDescription();
            @__parser.AddParsedSubObject(@__ctrl3);
            // The "Typ:" label comes before the list box, the same way "Beschreibung:" comes
            // before the description box.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </p>\r\n    <p>\r\n        Typ:\r\n        "));
            global::System.Web.UI.WebControls.ListBox @__ctrl4 = this.@__BuildControlListBoxType();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </p>\r\n    <p>\r\n        "));
            // The duplicate-name message appears in its own paragraph below the type list.
            global::System.Web.UI.WebControls.CustomValidator @__ctrl5 = this.@__BuildControlcusCustom();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </p>\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl6 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n    "));
            // The cancel paragraph comes last, after the save paragraph.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl7 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        ///BuildControlTree 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_interface_popupnewinterface_aspx @__ctrl) {
            // The master page is chosen while the tree is still being built, at a stage where
            // ASP.NET still accepts a change of master page.
            @__ctrl.MasterPageFile = "~/CascadingStyleSheet.master";
            // Culture is set up before any content template is registered or built.
            this.InitializeCulture();
            // The first argument of each AddContentTemplate call must match a ContentPlaceHolder
            // ID in the master page. The builder delegates run only when the master page creates
            // its placeholders.
            this.AddContentTemplate("ContentPlaceHolderHelp", new global::System.Web.UI.CompiledTemplateBuilder(this.@__BuildControlContent1));
            this.AddContentTemplate("ContentPlaceHolderBody", new global::System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control0));
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The page itself holds only whitespace; all visible content comes from the two
            // templates.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        ///FrameworkInitialize 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base initialization runs before this page adds its own tree.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            // Attaches the list built in the constructor, so a change to any listed file makes
            // this page out of date.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_interface_popupnewinterface_aspx.@__fileDependencies);
            // Turns on ASP.NET request validation, so form, query string and cookie values are
            // checked for markup when they are read.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        ///GetTypeHashCode 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            // Returns the same constant for every instance of this type.
            return -1748815659;
        }
        
        /// <summary>
        ///ProcessRequest 的帮助器
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("WebForms.RuleBuilder", "1.0.0.0")]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            // Hands the request to the base page, which runs the full page lifecycle and with it
            // FrameworkInitialize.
            base.ProcessRequest(context);
        }
    }
}

#pragma warning restore 1591
