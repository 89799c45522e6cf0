#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_metering_configmeter_aspx
    /// </summary>
    [System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class panels_computer_assistants_metering_configmeter_aspx : global::Panels_Computer_Assistants_Metering_ConfigMeter, System.Web.IHttpHandler {
        
        /// <summary>
        /// Static flag shared by every instance in the application domain; it starts false and is
        /// set once the dependency list below has been built, so later constructions skip that
        /// work.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds whatever GetWrappedFileDependencies returned; it is typed as object because it is
        /// only handed back unchanged to AddWrappedFileDependencies in FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_metering_configmeter_aspx() {
            // Set on every instance, before the one-time check, so each page object knows its
            // application-relative location whether or not it built the dependency list.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Metering/ConfigMeter.aspx";
            // Only the first construction reaches this block; afterwards the static field already
            // holds the wrapped list and each instance reuses it.
            if ((global::ASP.panels_computer_assistants_metering_configmeter_aspx.@__initialized == false)) {
                // The array size has to match the number of entries assigned below, indices 0 to
                // 13; adding a dependency means growing this size as well, or the extra assignment
                // throws IndexOutOfRangeException.
                string[] fileDependencies = new string[14];
                // The list pairs each markup file with its code file: the page itself, the Config
                // master page, and the Button, ConfigTabsControl, ConfigTabControl,
                // ConfigRowControl and BoolControl user controls.
                fileDependencies[0] = "~/UserControls/Button.ascx.cs";
                fileDependencies[1] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                fileDependencies[2] = "~/UserControls/Button.ascx";
                fileDependencies[3] = "~/MasterPages/Config.master.cs";
                fileDependencies[4] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                fileDependencies[5] = "~/Panels/Computer/Assistants/Metering/ConfigMeter.aspx";
                fileDependencies[6] = "~/UserControls/Config/ConfigRowControl.ascx";
                fileDependencies[7] = "~/MasterPages/Config.master";
                fileDependencies[8] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                fileDependencies[9] = "~/UserControls/Config/BoolControl.ascx.cs";
                fileDependencies[10] = "~/UserControls/Config/ConfigTabsControl.ascx";
                fileDependencies[11] = "~/Panels/Computer/Assistants/Metering/ConfigMeter.aspx.cs";
                fileDependencies[12] = "~/UserControls/Config/ConfigTabControl.ascx";
                fileDependencies[13] = "~/UserControls/Config/BoolControl.ascx";
                // The wrapped form is computed once and cached in the static field so that
                // FrameworkInitialize can attach it cheaply on every request.
                global::ASP.panels_computer_assistants_metering_configmeter_aspx.@__fileDependencies = this.GetWrappedFileDependencies(fileDependencies);
                // The flag is raised only after the field is assigned, so in this sequence a
                // constructor that sees true also finds the list filled in.
                global::ASP.panels_computer_assistants_metering_configmeter_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Builder for the "head" content template; instead of adding child controls it installs a
        /// render delegate, so the container's output comes from __RenderContent1 at render time.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent1(System.Web.UI.Control __ctrl) {
            __ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent1));
        }
        
        /// <summary>
        /// Writes a stylesheet link in three pieces so the resolved URL lands between the opening
        /// href quote and the closing quote; parameterContainer is not read.
        /// </summary>
        private void @__RenderContent1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            // ResolveUrl turns the application-relative "~/css/..." path into one a browser can
            // request, for example "/app/css/..." when the application lives at "/app"; the query
            // string after the question mark is kept as written.
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-metering.css?rev16382"));
            @__w.Write("\"/>\r\n");
        }
        
        /// <summary>
        /// Creates the description text box, stores it in the inherited TextBoxDescription field
        /// and returns it so the row template can add it to the tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescription() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            // When the activator is set, the control comes from its GetService call and is cast to
            // TextBox; when it is null, a plain new TextBox is used instead.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            // The field is assigned to the very instance that is added to the tree, so code in the
            // base class reads the value that was posted back into this control.
            this.TextBoxDescription = @__ctrl;
            // Records this page as the control's template owner.
            @__ctrl.TemplateControl = this;
            // Any stylesheet-theme skin is applied before ID and Width are set, so those explicit
            // values set afterwards override what the skin supplies.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The ID feeds the control's unique name in the rendered form, so renaming it changes
            // the key under which its posted value comes back.
            @__ctrl.ID = "TextBoxDescription";
            global::System.Web.UI.WebControls.Unit @__unitValue;
            // A width of 250 pixels; every text box and the label on this page use the same width,
            // so the rows line up.
            @__unitValue = new global::System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = @__unitValue;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for the description row: an opening div literal, the text box, then a
        /// closing div literal, added in that order because child order is render order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxDescription();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Builds the description row as a ConfigRowControl whose body comes from
        /// __BuildControl__control4 and whose title comes from the global resources.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control3() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            // Only a builder wrapping the method is stored; the row control decides when to
            // instantiate its Content, which is when the text box is actually created.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            // The row control is created directly rather than loaded from its markup file, so this
            // call attaches it to the page and lets it build its own controls; here it follows the
            // Content assignment.
            @__ctrl.InitializeAsUserControl(this.Page);
            // The resource is looked up in the "Resource" class under key "DESCRIPTION"; if the
            // lookup yields null, Convert.ToString returns an empty string rather than throwing,
            // so the row is shown without a title.
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern as the description box, producing the consumption-address text box and
        /// storing it in TextBoxAddressConsumption.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAddressConsumption() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAddressConsumption = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxAddressConsumption";
            global::System.Web.UI.WebControls.Unit @__unitValue;
            @__unitValue = new global::System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = @__unitValue;
            return @__ctrl;
        }
        
        /// <summary>
        /// Wraps the consumption-address box in a div for the row that __BuildControl__control5
        /// builds.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control6(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxAddressConsumption();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Second row of the tab, titled from key CONFIG_METER_ADDRESS_CONSUMPTION and given no
        /// subtitle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control5() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_METER_ADDRESS_CONSUMPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Produces the production-address text box and stores it in TextBoxAddressProduction, with
        /// the same skin, ID and 250-pixel width steps.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAddressProduction() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAddressProduction = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxAddressProduction";
            global::System.Web.UI.WebControls.Unit @__unitValue;
            @__unitValue = new global::System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = @__unitValue;
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the production-address row: div open, text box, div close.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control8(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxAddressProduction();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Third row, titled from key CONFIG_METER_ADDRESS_PRODUCTION; like the two rows before it,
        /// it sets no Subtitle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control7() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control8));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_METER_ADDRESS_PRODUCTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Produces the text box for the adjusted consumption rule and stores it in
        /// TextBoxAdjustedRuleConsumption.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAdjustedRuleConsumption() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAdjustedRuleConsumption = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxAdjustedRuleConsumption";
            global::System.Web.UI.WebControls.Unit @__unitValue;
            @__unitValue = new global::System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = @__unitValue;
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the adjusted consumption row, built when that row instantiates its Content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control10(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxAdjustedRuleConsumption();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Fourth row; unlike the first three it also sets a Subtitle beneath the title.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control9() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control10));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_METER_ADJUSTED_RULE_CONSUMPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            // The subtitle key CONFIG_METER_ADJUSTED_RULE_DESC is shared with the next row, so
            // both adjusted-rule rows show the same explanatory text.
            @__ctrl.Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_METER_ADJUSTED_RULE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Produces the text box for the adjusted production rule and stores it in
        /// TextBoxAdjustedRuleProduction.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAdjustedRuleProduction() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAdjustedRuleProduction = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxAdjustedRuleProduction";
            global::System.Web.UI.WebControls.Unit @__unitValue;
            @__unitValue = new global::System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = @__unitValue;
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the adjusted production row: div open, text box, div close.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control12(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxAdjustedRuleProduction();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Fifth row, titled from CONFIG_METER_ADJUSTED_RULE_PRODUCTION and reusing the
        /// adjusted-rule subtitle from the fourth row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control11() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control12));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_METER_ADJUSTED_RULE_PRODUCTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_METER_ADJUSTED_RULE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Produces the interface text box and stores it in TextBoxInterface.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxInterface() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxInterface = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxInterface";
            global::System.Web.UI.WebControls.Unit @__unitValue;
            @__unitValue = new global::System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = @__unitValue;
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the interface row, in the same three-step order as the other rows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control14(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxInterface();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Sixth row, titled from key INTERFACE with subtitle key CONFIG_METER_INTERFACE_DESC.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control13() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control14));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "INTERFACE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_METER_INTERFACE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Produces the text box for the read interval and stores it in TextBoxInterval; nothing
        /// here restricts its content to numbers.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxInterval() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxInterval = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxInterval";
            global::System.Web.UI.WebControls.Unit @__unitValue;
            @__unitValue = new global::System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = @__unitValue;
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the read-interval row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control16(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxInterval();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Seventh row; its title key, CONFIG_METER_READ_INTERVAL_IN_SECONDS, shows the unit the
        /// page expects in this box.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control15() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control16));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_METER_READ_INTERVAL_IN_SECONDS"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_METER_READ_INTERVAL_IN_SECONDS_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the on/off toggle as a BoolControl user control and stores it in MeterDisabled;
        /// unlike the text-box builders it sets no TemplateControl and applies no skin, and it is
        /// attached to the page before its ID is assigned.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_boolcontrol_ascx @__BuildControlMeterDisabled() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.MeterDisabled = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "MeterDisabled";
            // Both states get the value 125, so the toggle keeps the same size whichever state it
            // shows.
            @__ctrl.OnWidth = 125;
            @__ctrl.OffWidth = 125;
            // The two captions come from BUTTON_ACTIVATED and BUTTON_DEACTIVATED, each becoming an
            // empty string if the resource is null.
            @__ctrl.OnText = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_ACTIVATED"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_DEACTIVATED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the activation row: the toggle wrapped in a div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control18(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1 = this.@__BuildControlMeterDisabled();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Eighth row, titled from CONFIG_COMMON_IS_ACTIVATED, holding the MeterDisabled toggle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control17() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control18));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_COMMON_IS_ACTIVATED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a read-only Label rather than an input, stored in LabelType, so this value is
        /// shown but not posted back.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelType() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelType = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelType";
            global::System.Web.UI.WebControls.Unit @__unitValue;
            @__unitValue = new global::System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = @__unitValue;
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the type row: div open, label, div close.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control20(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControlLabelType();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Ninth and last row, titled from key TYPE, holding LabelType.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control19() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control20));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "TYPE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the meter tab; it creates the nine rows in a fixed sequence, description,
        /// consumption address, production address, two adjusted rules, interface, interval,
        /// activation and type, and that call sequence is the on-screen order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The whitespace literals only reproduce the markup layout between rows; they render
            // as text but carry no controls.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.@__BuildControl__control7();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl4 = this.@__BuildControl__control9();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl5 = this.@__BuildControl__control11();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl6 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl7 = this.@__BuildControl__control15();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl8 = this.@__BuildControl__control17();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl9 = this.@__BuildControl__control19();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }
        
        /// <summary>
        /// Creates the tab control, stores it in MeterTab and gives it __BuildControl__control2 as
        /// its Content, so all nine rows sit inside this tab.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlMeterTab() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.MeterTab = @__ctrl;
            // As with the rows, Content is a deferred builder, assigned here ahead of
            // InitializeAsUserControl.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "MeterTab";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the "ContentPlaceHolder" region: the meter tab surrounded by whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl1 = this.@__BuildControlMeterTab();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        /// Root of the page's tree; it configures the master page and content regions rather than
        /// adding visible controls directly.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_metering_configmeter_aspx @__ctrl) {
            // MasterPageFile may only be set early in the page life cycle, before PreInit
            // completes, which is why it is set while the tree is being built.
            this.MasterPageFile = "~/MasterPages/Config.master";
            // Runs before any content template is instantiated, so the culture it sets is in force
            // when the builders later call GetGlobalResourceObject.
            this.InitializeCulture();
            // The names "head" and "ContentPlaceHolder" must match ContentPlaceHolder IDs in
            // Config.master; a name with no match makes ASP.NET fail when it merges the page into
            // the master.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent2)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Only this whitespace literal is added to the page itself; everything visible comes
            // through the two content templates.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        /// Entry point the page framework calls to build the page; the order below matters.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            // Base initialization comes first, then the tree is built on top of it.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            // The constructor always runs before this instance method, so the static dependency
            // list has been filled by the time it is attached here.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_metering_configmeter_aspx.@__fileDependencies);
            // Enables request validation, so reading form, query string or cookie values that look
            // like markup raises an HttpRequestValidationException instead of returning them.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns the same fixed integer for every instance; it is not computed from the request
        /// or from page state.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return -1782230812;
        }
        
        /// <summary>
        /// Adds nothing beyond the base page's handling; it passes the context straight to
        /// base.ProcessRequest, which runs the page life cycle that triggers FrameworkInitialize.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
#pragma warning restore 1591
