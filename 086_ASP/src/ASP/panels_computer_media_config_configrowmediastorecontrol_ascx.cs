namespace ASP {
    using System;
    using System.Diagnostics;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.Hosting;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// This class lays out one media store settings row on top of the base control. It only builds
    /// the tree of controls; reading, saving and deleting are left to the base class.
    /// </summary>
    public class panels_computer_media_config_configrowmediastorecontrol_ascx : global::Panels_Computer_Media_Config_ConfigRowMediaStoreControl {
        
        private static bool @__initialized;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_media_config_configrowmediastorecontrol_ascx() {
            // The virtual path is set in the constructor so relative URLs in this control resolve
            // from its own location before any child is built.
            this.AppRelativeVirtualPath = global::App.Protection.RuntimeGuard.DecryptString(34622);
            // The static flag is set once for each application domain on the first construction.
            // Nothing else in this class is guarded by it.
            if ((panels_computer_media_config_configrowmediastorecontrol_ascx.@__initialized == false)) {
                panels_computer_media_config_configrowmediastorecontrol_ascx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxFilePath() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            // The new control is stored in the base-class field before anything else is set on it.
            // Code in the base class reaches the field through this reference, so the field and
            // the child in the tree are the same object.
            base.TextBoxFilePath = @__ctrl;
            // Pointing TemplateControl at this control makes relative paths and handler lookups in
            // the child resolve against this user control rather than against the sub-row that
            // holds it.
            @__ctrl.TemplateControl = this;
            // The theme skin is applied before ID, width and attribute are set. Values set
            // afterwards win over skin values, so the width in pixels here overrides any width the
            // skin gives.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = global::App.Protection.RuntimeGuard.DecryptString(34750);
            // The path box is 250 pixels wide, five times the 50-pixel wait box and more than
            // eight times the 30-pixel hour box, which suits long folder paths against short
            // numbers.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(250, global::System.Web.UI.WebControls.UnitType.Pixel);
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(global::App.Protection.RuntimeGuard.DecryptString(34784), global::App.Protection.RuntimeGuard.DecryptString(34798));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control5(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(34872)));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxFilePath();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(34912)));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowFilePath() {
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new global::usercontrols_config_configsubrowcontrol_ascx();
            base.ConfigSubRowFilePath = @__ctrl;
            // As with the outer row, the text box and its literals are not created here. They are
            // created when the sub-row instantiates this template, so base.TextBoxFilePath is set
            // only at that point.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = global::App.Protection.RuntimeGuard.DecryptString(34944);
            @__ctrl.Title = global::App.Protection.RuntimeGuard.DecryptString(34988);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.Literal @__BuildControlLiteralLastIndexDone() {
            global::System.Web.UI.WebControls.Literal @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.Literal();
            // The literal for the last index time is stored in a base field, so the base class can
            // fill in its text after the template has been instantiated.
            base.LiteralLastIndexDone = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = global::App.Protection.RuntimeGuard.DecryptString(35010);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control6(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(35054)));
            global::System.Web.UI.WebControls.Literal @__ctrl1 = this.@__BuildControlLiteralLastIndexDone();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(35094)));
        }
        
        /// <summary>
        /// This sub-row gets no ID and is not stored in any base field. It cannot be reached from
        /// the base class and takes an automatic ID, so its generated client ID can shift if
        /// sibling rows are added before it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control4() {
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new global::usercontrols_config_configsubrowcontrol_ascx();
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::App.Protection.RuntimeGuard.DecryptString(35126);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::usercontrols_config_boolcontrol_ascx @__BuildControlBoolAutoScan() {
            global::usercontrols_config_boolcontrol_ascx @__ctrl;
            @__ctrl = new global::usercontrols_config_boolcontrol_ascx();
            // The switch is initialised as a user control against the page before its ID is set;
            // its ID is assigned last.
            base.BoolAutoScan = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = global::App.Protection.RuntimeGuard.DecryptString(35166);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control7(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(35194)));
            global::usercontrols_config_boolcontrol_ascx @__ctrl1 = this.@__BuildControlBoolAutoScan();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(35234)));
        }
        
        /// <summary>
        /// Like the previous sub-row, this holder for the auto-scan switch has no ID and no base
        /// field. Only the switch inside it, BoolAutoScan, can be reached from the base class.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control3() {
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new global::usercontrols_config_configsubrowcontrol_ascx();
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control7));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::App.Protection.RuntimeGuard.DecryptString(35266);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxScanWaitAfterChangeInMin() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            base.TextBoxScanWaitAfterChangeInMin = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = global::App.Protection.RuntimeGuard.DecryptString(35286);
            // The wait box is 50 pixels wide, sized for a short number of minutes.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(50, global::System.Web.UI.WebControls.UnitType.Pixel);
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(global::App.Protection.RuntimeGuard.DecryptString(35352), global::App.Protection.RuntimeGuard.DecryptString(35366));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control9(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(35402)));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxScanWaitAfterChangeInMin();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(35442)));
        }
        
        /// <summary>
        /// This holder for the scan-wait text box also has no ID and no base field. Code that needs
        /// to hide the whole row cannot do so through a field and would have to act on the text box
        /// alone.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control8() {
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new global::usercontrols_config_configsubrowcontrol_ascx();
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control9));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::App.Protection.RuntimeGuard.DecryptString(35490);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::usercontrols_config_boolcontrol_ascx @__BuildControlBoolDailyIndexEnabled() {
            global::usercontrols_config_boolcontrol_ascx @__ctrl;
            @__ctrl = new global::usercontrols_config_boolcontrol_ascx();
            base.BoolDailyIndexEnabled = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = global::App.Protection.RuntimeGuard.DecryptString(35530);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control10(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(35576)));
            global::usercontrols_config_boolcontrol_ascx @__ctrl1 = this.@__BuildControlBoolDailyIndexEnabled();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(35616)));
        }
        
        /// <summary>
        /// The daily-index switch row is built the same way, without an ID or base field.
        /// ConfigSubRowDailyIndexHour, by contrast, is exposed, so the hour row can be handled on
        /// its own.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control2() {
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new global::usercontrols_config_configsubrowcontrol_ascx();
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control10));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::App.Protection.RuntimeGuard.DecryptString(35648);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDailyIndexHour() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            base.TextBoxDailyIndexHour = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = global::App.Protection.RuntimeGuard.DecryptString(35682);
            // The hour box is 30 pixels wide, sized for a one- or two-digit hour.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(30, global::System.Web.UI.WebControls.UnitType.Pixel);
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(global::App.Protection.RuntimeGuard.DecryptString(35728), global::App.Protection.RuntimeGuard.DecryptString(35742));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control11(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(35778)));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxDailyIndexHour();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(35818)));
        }
        
        /// <summary>
        /// The hour row is stored in a base field so the base class can reach the row as a whole
        /// and not only the text box inside it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowDailyIndexHour() {
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new global::usercontrols_config_configsubrowcontrol_ascx();
            base.ConfigSubRowDailyIndexHour = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control11));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = global::App.Protection.RuntimeGuard.DecryptString(35860);
            @__ctrl.Title = global::App.Protection.RuntimeGuard.DecryptString(35916);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::usercontrols_button_ascx @__BuildControlButtonDeleteMediaStore() {
            global::usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::usercontrols_button_ascx();
            // The button is stored in a base field before its properties are set, so the base
            // class holds the fully configured instance.
            base.ButtonDeleteMediaStore = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = global::App.Protection.RuntimeGuard.DecryptString(35956);
            @__ctrl.Width = 180;
            @__ctrl.Height = 40;
            @__ctrl.Text = global::App.Protection.RuntimeGuard.DecryptString(36004);
            @__ctrl.Color = global::App.Protection.RuntimeGuard.DecryptString(36034);
            // Client script is set on the button as well as the server handler. It runs in the
            // browser before any postback to the server.
            @__ctrl.OnClientClick = global::App.Protection.RuntimeGuard.DecryptString(36050);
            // The server handler is wired once at build time to the base-class method. A click
            // reaches ButtonDeleteMediaStoreClicked only if the button is rebuilt on postback with
            // the same ID, which FrameworkInitialize ensures on every request.
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteMediaStoreClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivDeleteIndex() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // The tag name for the wrapper element is passed to the constructor. It sets the
            // element that surrounds the delete button when rendered.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl(global::App.Protection.RuntimeGuard.DecryptString(36178));
            // Keeping the wrapper in a base field lets the base class show or hide the whole
            // delete area, button included, through one control.
            base.DivDeleteIndex = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = global::App.Protection.RuntimeGuard.DecryptString(36188);
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(36220)));
            global::usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonDeleteMediaStore();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(36360)));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control15(global::System.Web.UI.Control @__ctrl) {
            // Children are added in the order they will render: the file path first, then the last
            // index time, auto scan, scan wait, the daily switch, the daily hour and finally the
            // delete area. Moving an AddParsedSubObject call moves that row on the page.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(36424)));
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigSubRowFilePath();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(36448)));
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl2 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(36472)));
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl3 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(36496)));
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl4 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(36520)));
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl5 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(36544)));
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl6 = this.@__BuildControlConfigSubRowDailyIndexHour();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(36568)));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl7 = this.@__BuildControlDivDeleteIndex();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::App.Protection.RuntimeGuard.DecryptString(36592)));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowMediaStore() {
            global::usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new global::usercontrols_config_configrowcontrol_ascx();
            base.ConfigRowMediaStore = @__ctrl;
            // The content is handed over as a template builder, not as built controls. The
            // children in it are only created when the row control instantiates the template, so
            // the base fields for the inner fields stay null until then.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control15));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = global::App.Protection.RuntimeGuard.DecryptString(36608);
            // This flag is set after InitializeAsUserControl, so the row control sees it only once
            // it is already initialised. Whatever the row does with it has to happen later in the
            // lifecycle.
            @__ctrl.HasConfigSubRows = true;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl128(panels_computer_media_config_configrowmediastorecontrol_ascx @__ctrl) {
            // The whole settings row hangs under one outer row control. This control's own child
            // list therefore holds exactly one parsed child, and every field, literal and the
            // delete area sit beneath it.
            global::usercontrols_config_configrowcontrol_ascx configrowmediastore1 = this.@__BuildControlConfigRowMediaStore();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(configrowmediastore1);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // The base call must run before the tree is built: it prepares the control for
            // parsing, and the children added afterwards depend on that state. Reversing the two
            // calls would build the row before the control is ready to take it.
            this.@__BuildControl128(this);
        }
    }
}
