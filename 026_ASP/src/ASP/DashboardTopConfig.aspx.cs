/*
 * Builds the server-control tree of a dashboard configuration page, which sits inside the
 * Config.master master page. The first constructor call records 32 file dependencies in static
 * fields, and FrameworkInitialize attaches them to every instance. FrameworkInitialize then sets
 * the master page, registers two content templates ("head" and "ContentPlaceHolder") and turns on
 * request validation. The main template holds three tab controls: general settings, meteo, and a
 * tab for creating a symbol. Between the tabs sit a placeholder and an icon popup. Each builder
 * gets a control from the activator or creates one, stores it in a base-class field, and sets its
 * ID and properties; rows and sub-rows hold their children in CompiledTemplateBuilder delegates
 * that run only when the row instantiates its Content.
 */
#pragma warning disable 1591

namespace ASP
{
    
    
    /// <summary>
    /// panels_computer_dashboard_dashboardtopconfig_aspx
    /// </summary>
    public class panels_computer_dashboard_dashboardtopconfig_aspx : global::Panels_Computer_Dashboard_DashboardTopConfig, System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler {
        
        /// <summary>
        /// Static flag shared by all instances of this page class. It is set true only after
        /// __fileDependencies has been assigned, so a true value means the dependency list is ready
        /// and later constructors skip rebuilding it.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the value GetWrappedFileDependencies returned for the 32 paths. It is written once
        /// by the first constructor and read by FrameworkInitialize on every request, which passes
        /// it to AddWrappedFileDependencies.
        /// </summary>
        private static object @__fileDependencies;
        
        /// <summary>
        /// Constructor: stores the page's app-relative virtual path, then builds the shared
        /// dependency list, but only on the first construction per class, guarded by __initialized.
        /// Because FrameworkInitialize reads __fileDependencies, this constructor must have run at
        /// least once before any instance initializes its control tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_dashboard_dashboardtopconfig_aspx() {
            // Ties this instance to the markup file it serves; the path matches dependency entry
            // 18.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Dashboard/DashboardTopConfig.aspx";
            if ((global::ASP.panels_computer_dashboard_dashboardtopconfig_aspx.@__initialized == false)) {
                // The array is sized to exactly 32 entries, indices 0 through 31. Adding a
                // dependency means raising this size as well, or the new index assignment throws
                // IndexOutOfRangeException.
                string[] fileDependencies = new string[32];
                // The entries pair each user control's markup file with its .cs file, in no
                // particular order. Examples are ConfigTabsControl at 0 and 24, and BoolControl at
                // 3 and 5. When any listed file changes, ASP.NET treats the compiled page as out
                // of date.
                fileDependencies[0] = "~/UserControls/Config/ConfigTabsControl.ascx";
                fileDependencies[1] = "~/UserControls/Config/IntegerControl.ascx";
                fileDependencies[2] = "~/UserControls/IconSelecterPopUp.ascx.cs";
                fileDependencies[3] = "~/UserControls/Config/BoolControl.ascx";
                fileDependencies[4] = "~/UserControls/Button.ascx";
                fileDependencies[5] = "~/UserControls/Config/BoolControl.ascx.cs";
                fileDependencies[6] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                fileDependencies[7] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                fileDependencies[8] = "~/UserControls/Config/ConfigRowEmptyControl.ascx.cs";
                fileDependencies[9] = "~/UserControls/IconSelecter.ascx";
                fileDependencies[10] = "~/UserControls/Config/ConfigSubRowControl.ascx.cs";
                fileDependencies[11] = "~/UserControls/Config/PrgEditControl.ascx";
                fileDependencies[12] = "~/UserControls/Config/ConfigRowControl.ascx";
                fileDependencies[13] = "~/UserControls/Config/ColorChooserControl.ascx.cs";
                // The master page entry matches the MasterPageFile set in __BuildControlTree; its
                // code file is entry 30.
                fileDependencies[14] = "~/MasterPages/Config.master";
                fileDependencies[15] = "~/Panels/Computer/Dashboard/DashboardConfigTopIcon.ascx";
                fileDependencies[16] = "~/UserControls/BootstrapButton.ascx";
                fileDependencies[17] = "~/UserControls/IconSelecterPopUp.ascx";
                // The page's own markup; its code-behind file, which declares the base class
                // Panels_Computer_Dashboard_DashboardTopConfig, is entry 23.
                fileDependencies[18] = "~/Panels/Computer/Dashboard/DashboardTopConfig.aspx";
                fileDependencies[19] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                fileDependencies[20] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                fileDependencies[21] = "~/UserControls/Config/ConfigRowEmptyControl.ascx";
                fileDependencies[22] = "~/UserControls/Button.ascx.cs";
                fileDependencies[23] = "~/Panels/Computer/Dashboard/DashboardTopConfig.aspx.cs";
                fileDependencies[24] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                fileDependencies[25] = "~/UserControls/Config/ColorChooserControl.ascx";
                fileDependencies[26] = "~/UserControls/IconSelecter.ascx.cs";
                fileDependencies[27] = "~/UserControls/BootstrapButton.ascx.cs";
                fileDependencies[28] = "~/Panels/Computer/Dashboard/DashboardConfigTopIcon.ascx.cs";
                fileDependencies[29] = "~/UserControls/Config/IntegerControl.ascx.cs";
                fileDependencies[30] = "~/MasterPages/Config.master.cs";
                fileDependencies[31] = "~/UserControls/Config/ConfigTabControl.ascx";
                // The list is converted once and kept statically, so later requests reuse the same
                // wrapped value instead of rebuilding it.
                global::ASP.panels_computer_dashboard_dashboardtopconfig_aspx.@__fileDependencies = this.GetWrappedFileDependencies(fileDependencies);
                // The flag is set last, after the static list is stored, so __initialized is never
                // true while __fileDependencies is still unset.
                global::ASP.panels_computer_dashboard_dashboardtopconfig_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Builder for the "head" content template. Instead of adding child controls, it installs a
        /// render delegate, so the container writes its output by calling __RenderContent1
        /// directly. Nothing in this template can be found with FindControl.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            // SetRenderMethodDelegate replaces the container's normal child rendering with
            // __RenderContent1.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent1));
        }
        
        /// <summary>
        /// Writes a single stylesheet link element into the master page's head area. It does not
        /// check parameterContainer, which it never reads, and it writes straight to the
        /// HtmlTextWriter with no encoding of the fragments.
        /// </summary>
        private void @__RenderContent1(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            // Opens the link tag up to the start of the href value; the attribute quote opened
            // here is closed by the fragment on the next write after the URL.
            __w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            // ResolveUrl turns the leading ~/ into a path rooted at the application's virtual
            // directory, so an application mounted at /site gets /site/css/...; the query string
            // after ? is carried through unchanged.
            __w.Write(this.Page.ResolveUrl("~/css/altavio-dashboard.css?rev16382"));
            __w.Write("\"/>\r\n    \r\n");
        }
        
        /// <summary>
        /// Builds the name text box for the general settings tab. It asks WebObjectActivator, read
        /// as an IServiceProvider, for an instance when that value is non-null, and otherwise
        /// constructs a TextBox directly. It then stores the control in the base-class field
        /// TextBoxName so code-behind can reach it. The caller, __BuildControl__control3, adds the
        /// returned control to its parent.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxName() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            // The activator is read twice, here for the null test and again in the GetService
            // call. If GetService returns null for this type, @__ctrl stays null and the first
            // property assignment below throws NullReferenceException.
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            // The field is assigned before any property is set, so the base class sees the same
            // instance that is placed in the tree.
            this.TextBoxName = @__ctrl;
            @__ctrl.TemplateControl = this;
            // ApplyStyleSheetSkin applies the page's stylesheet-theme skin before the explicit
            // assignments below, so ID, CssClass and Width set afterwards override any skin value
            // for the same property.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxName";
            @__ctrl.CssClass = "TextBoxNew";
            // Fixed width of 400 pixels; it is independent of the CSS class TextBoxNew unless that
            // class also sets a width.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the error label shown under the name text box, using the same activator-or-new
        /// pattern, and stores it in LabelError. No Text is set here, so the label renders empty
        /// until code-behind assigns a message.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelError() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.LabelError = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Stylesheet-theme skins are applied before the ID and style attribute, so the
            // explicit style below stays on the control.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The inline red colour is added on the next statement through IAttributeAccessor as a
            // raw style attribute. It is rendered as written rather than through ForeColor, so a
            // skin's ForeColor would be emitted alongside it.
            @__ctrl.ID = "LabelError";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "color: red");
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for the ConfigRowName row. AddParsedSubObject appends children in call
        /// order, so the output is whitespace, the name text box, an opening div with 5px padding,
        /// the error label, and the closing div. The literal fragments carry the markup's
        /// indentation and must stay balanced: the div opened in one literal is closed in a later
        /// one.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            // The text box is created only when the row instantiates this template. Until then
            // TextBoxName stays unset, so code-behind must not read it before the row's Content
            // has been built.
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxName();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div style=\"padding: 5px\">\r\n                        "));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControlLabelError();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Builds the first row of the general tab. Its Content is a CompiledTemplateBuilder over
        /// __BuildControl__control3, which yields the name text box and error label. Title and
        /// Subtitle come from the global resource class "Resource". Convert.ToString with the
        /// current culture turns a null lookup result into an empty string, so a missing key shows
        /// blank text rather than throwing at this step.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowName() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowName = @__ctrl;
            // Content is assigned before InitializeAsUserControl and before the ID; the row
            // decides when to run the builder, so children are not built inside this method.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control3);
            // InitializeAsUserControl sets up the row user control against this.Page. ID, Title
            // and Subtitle are assigned after it, so they must not be needed during that
            // initialization.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowName";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_SYSTEM_NAME"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "DASHBOARD_GENERAL_SETTINGS_NAME_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the sun toggle. BoolValue true gives a starting state of on, and both states get
        /// a 130-pixel width. The on and off captions come from BUTTON_SHOW and
        /// CONFIG_BUTTON_CHOICE_HIDE. showSunAngle, showMeteo and MeteoShowName repeat the same
        /// settings, so a caption or width change must be made in all four builders.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_boolcontrol_ascx @__BuildControlshowSun() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            this.showSun = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "showSun";
            // The initial value is true, as set in markup; any stored setting has to be applied to
            // showSun after this builder runs, or the toggle shows on.
            @__ctrl.BoolValue = true;
            @__ctrl.OffWidth = 130;
            @__ctrl.OnWidth = 130;
            @__ctrl.OnText = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_SHOW"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_BUTTON_CHOICE_HIDE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for ConfigSubRow3 that places only the showSun toggle, padded with
        /// literal whitespace on both sides.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_config_boolcontrol_ascx @__ctrl1 = this.@__BuildControlshowSun();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Builds the sun-information sub-row. Its content is the showSun toggle, via
        /// __BuildControl__control5. The title comes from CONFIG_DASHBOARD_SUN_INFORMATION.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRow3() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRow3 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control5);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRow3";
            // IsLastSubRow is false because __BuildControl__control4 adds ConfigSubRow1 after this
            // sub-row in the same row; the flag depends on position, not on the number in the ID.
            @__ctrl.IsLastSubRow = false;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DASHBOARD_SUN_INFORMATION"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the sun-angle toggle with the same initial state, widths and captions as showSun,
        /// and stores it in showSunAngle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_boolcontrol_ascx @__BuildControlshowSunAngle() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            this.showSunAngle = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "showSunAngle";
            @__ctrl.BoolValue = true;
            @__ctrl.OffWidth = 130;
            @__ctrl.OnWidth = 130;
            @__ctrl.OnText = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_SHOW"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_BUTTON_CHOICE_HIDE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for ConfigSubRow1 holding only the showSunAngle toggle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control6(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_config_boolcontrol_ascx @__ctrl1 = this.@__BuildControlshowSunAngle();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Builds the sun-angle sub-row. Despite its ID number, it is placed second in
        /// ConfigRowSun.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRow1() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRow1 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control6);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRow1";
            // IsLastSubRow is true because this is the final child sub-row that
            // __BuildControl__control4 adds. Reordering the sub-rows there means swapping this
            // flag with ConfigSubRow3's.
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DASHBOARD_SUN_ANGLE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the sun row: ConfigSubRow3 (sun information) first, then ConfigSubRow1 (sun
        /// angle). This order is what makes the IsLastSubRow values of false and true correct.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigSubRow3();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigSubRow1();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
        }
        
        /// <summary>
        /// Builds the sun row of the general tab. It has a title from SUN, a subtitle from
        /// DASHBOARD_GENERAL_SETTINGS_SUN_DESC, and content built by __BuildControl__control4.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowSun() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSun = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control4);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSun";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SUN"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "DASHBOARD_GENERAL_SETTINGS_SUN_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the general settings tab: the name row, then the sun row, separated by literal
        /// whitespace.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigRowName();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigRowSun();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }
        
        /// <summary>
        /// Builds the general settings tab and stores it in ConfigTabMainSettings. Tab supplies the
        /// tab caption (GENERAL) and Title the heading (DASHBOARD_GENERAL_SETTINGS). Its rows are
        /// built through __BuildControl__control2 when the tab instantiates Content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabMainSettings() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabMainSettings = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control2);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabMainSettings";
            // The save button stays visible on this tab, unlike ConfigTabNew, which sets
            // HideSaveButton to true.
            @__ctrl.HideSaveButton = false;
            @__ctrl.Tab = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "GENERAL"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "DASHBOARD_GENERAL_SETTINGS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the meteo display toggle with the shared defaults: initially on, 130-pixel
        /// states, and show/hide captions from resources.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_boolcontrol_ascx @__BuildControlshowMeteo() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            this.showMeteo = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "showMeteo";
            @__ctrl.BoolValue = true;
            @__ctrl.OffWidth = 130;
            @__ctrl.OnWidth = 130;
            @__ctrl.OnText = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_SHOW"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_BUTTON_CHOICE_HIDE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for ConfigSubShowMeteo holding only the showMeteo toggle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control9(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_config_boolcontrol_ascx @__ctrl1 = this.@__BuildControlshowMeteo();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Builds the single sub-row of MeteoRow, titled from CONFIG_METEO_DISPLAY_DATA.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubShowMeteo() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubShowMeteo = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control9);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubShowMeteo";
            // IsLastSubRow is true because it is the only sub-row that __BuildControl__control8
            // adds to MeteoRow.
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_DISPLAY_DATA"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of MeteoRow: just ConfigSubShowMeteo between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control8(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigSubShowMeteo();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Builds the first row of the meteo tab. It has a Title from METEO and no Subtitle, so the
        /// row's Subtitle keeps whatever default the row control has.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlMeteoRow() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.MeteoRow = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control8);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "MeteoRow";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "METEO"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first of five meteo drop-down lists, each 260 pixels wide with a 10px top
        /// margin. No items are added here, so the list is empty when built and must be filled
        /// elsewhere before it offers choices.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlMeteo1() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.Meteo1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The skin is applied before Width, so the explicit 260-pixel width overrides a
            // skinned width.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(260D, System.Web.UI.WebControls.UnitType.Pixel);
            // The inline margin is added on the next statement through IAttributeAccessor as a raw
            // style attribute.
            @__ctrl.ID = "Meteo1";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "margin-top: 10px");
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for ConfigSubRow6 holding only Meteo1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control11(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.DropDownList @__ctrl1 = this.@__BuildControlMeteo1();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Builds the sub-row for slot 1. Slot n lives in ConfigSubRow(n+5): for example, slot 3 is
        /// ConfigSubRow8 holding Meteo3. Unlike the resource-based titles elsewhere, the title
        /// "Meteo 1" is a fixed literal, so it does not change with the culture.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRow6() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRow6 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control11);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRow6";
            @__ctrl.Title = "Meteo 1";
            // IsLastSubRow is false for all five drop-down sub-rows, because ConfigSubRow11 is
            // always added after them.
            @__ctrl.IsLastSubRow = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds slot 2's drop-down, stored in Meteo2, with the same empty, 260-pixel, 10px-margin
        /// setup as Meteo1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlMeteo2() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.Meteo2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(260D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.ID = "Meteo2";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "margin-top: 10px");
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for ConfigSubRow7 holding only Meteo2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control12(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.DropDownList @__ctrl1 = this.@__BuildControlMeteo2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Builds the sub-row for slot 2 with the fixed title "Meteo 2"; it is not the last
        /// sub-row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRow7() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRow7 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control12);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRow7";
            @__ctrl.Title = "Meteo 2";
            @__ctrl.IsLastSubRow = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds slot 3's drop-down, stored in Meteo3, configured like the other meteo lists.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlMeteo3() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.Meteo3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(260D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.ID = "Meteo3";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "margin-top: 10px");
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for ConfigSubRow8 holding only Meteo3.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control13(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.DropDownList @__ctrl1 = this.@__BuildControlMeteo3();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Builds the sub-row for slot 3 with the fixed title "Meteo 3".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRow8() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRow8 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control13);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRow8";
            @__ctrl.Title = "Meteo 3";
            @__ctrl.IsLastSubRow = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds slot 4's drop-down, stored in Meteo4; it starts with no items, like its siblings.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlMeteo4() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.Meteo4 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(260D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.ID = "Meteo4";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "margin-top: 10px");
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for ConfigSubRow9 holding only Meteo4.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control14(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.DropDownList @__ctrl1 = this.@__BuildControlMeteo4();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Builds the sub-row for slot 4 with the fixed title "Meteo 4".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRow9() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRow9 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control14);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRow9";
            @__ctrl.Title = "Meteo 4";
            @__ctrl.IsLastSubRow = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds slot 5's drop-down, stored in Meteo5, the last of the five meteo lists.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlMeteo5() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.Meteo5 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(260D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.ID = "Meteo5";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "margin-top: 10px");
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for ConfigSubRow10 holding only Meteo5.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control15(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.DropDownList @__ctrl1 = this.@__BuildControlMeteo5();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Builds the sub-row for slot 5 with the fixed title "Meteo 5"; it is followed by
        /// ConfigSubRow11, so it is not last.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRow10() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRow10 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control15);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRow10";
            @__ctrl.Title = "Meteo 5";
            @__ctrl.IsLastSubRow = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the toggle for showing the meteo name, stored in MeteoShowName, with the same
        /// defaults as the other boolean toggles.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_boolcontrol_ascx @__BuildControlMeteoShowName() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            this.MeteoShowName = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "MeteoShowName";
            @__ctrl.BoolValue = true;
            @__ctrl.OffWidth = 130;
            @__ctrl.OnWidth = 130;
            @__ctrl.OnText = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_SHOW"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_BUTTON_CHOICE_HIDE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for ConfigSubRow11 holding only MeteoShowName.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control16(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_config_boolcontrol_ascx @__ctrl1 = this.@__BuildControlMeteoShowName();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Builds the closing sub-row of ConfigRow2, titled from
        /// CONFIG_DASHBOARD_METEO_DISPLAY_NAME.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRow11() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRow11 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control16);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRow11";
            // True because __BuildControl__control10 adds this sub-row after the five drop-down
            // sub-rows; it is the only true flag in that row.
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DASHBOARD_METEO_DISPLAY_NAME"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of ConfigRow2, built in display order: sub-rows 6 through 10 (Meteo 1 to Meteo
        /// 5), then ConfigSubRow11 with the name toggle. A sixth slot inserted here would also need
        /// IsLastSubRow false.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control10(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigSubRow6();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigSubRow7();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl3 = this.@__BuildControlConfigSubRow8();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl4 = this.@__BuildControlConfigSubRow9();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl5 = this.@__BuildControlConfigSubRow10();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl6 = this.@__BuildControlConfigSubRow11();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Builds the weather-data row of the meteo tab. Its title comes from WEATHER_DATA and its
        /// six sub-rows come from __BuildControl__control10.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRow2() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRow2 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control10);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRow2";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "WEATHER_DATA"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the PrgEditControl stored in WeatherPrg. PrgReturnType is set to the literal
        /// "string"; no other property is set here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_prgeditcontrol_ascx @__BuildControlWeatherPrg() {
            usercontrols_config_prgeditcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_prgeditcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_prgeditcontrol_ascx();
            }
            this.WeatherPrg = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "WeatherPrg";
            @__ctrl.PrgReturnType = "string";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template for ConfigRow3 holding only WeatherPrg.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control17(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_prgeditcontrol_ascx @__ctrl1 = this.@__BuildControlWeatherPrg();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Builds the weather row with a title from WEATHER, a subtitle from
        /// CONFIG_DASHBOARD_WEATHER_DESC, and the WeatherPrg editor as its content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRow3() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRow3 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control17);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRow3";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "WEATHER"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DASHBOARD_WEATHER_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the meteo tab, built in order: MeteoRow (display toggle), ConfigRow2 (slots and
        /// name toggle), then ConfigRow3 (weather editor).
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control7(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlMeteoRow();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigRow2();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.@__BuildControlConfigRow3();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }
        
        /// <summary>
        /// Builds the meteo tab and stores it in MeteoTab, with its save button shown. The caption
        /// comes from METEO, the same key MeteoRow uses for its title, and the heading from
        /// HOUSEBASE_TYPE_METEO_LONG.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configtabcontrol_ascx @__BuildControlMeteoTab() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.MeteoTab = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control7);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "MeteoTab";
            @__ctrl.HideSaveButton = false;
            @__ctrl.Tab = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "METEO"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "HOUSEBASE_TYPE_METEO_LONG"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an empty PlaceHolder stored in SymbolsPLaceHolder. It renders no markup of its
        /// own, so only controls added to it at run time appear, between the meteo tab and the icon
        /// popup. No skin is applied, unlike the text boxes and lists.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlSymbolsPLaceHolder() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.SymbolsPLaceHolder = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "SymbolsPLaceHolder";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the icon selector popup, stored in iconPopUp. Only its ID is set here; it sits
        /// after the placeholder and before the new-symbol tab in the page content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_iconselecterpopup_ascx @__BuildControliconPopUp() {
            usercontrols_iconselecterpopup_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_iconselecterpopup_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_iconselecterpopup_ascx))));
            }
            else {
                @__ctrl = new usercontrols_iconselecterpopup_ascx();
            }
            this.iconPopUp = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "iconPopUp";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the text box for a new symbol's name, stored in TextBox1. It is set up like
        /// TextBoxName but is 175 pixels wide.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox1";
            @__ctrl.CssClass = "TextBoxNew";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(175D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the red label under the new-symbol name box, stored in Label1. It starts with no
        /// text, like LabelError.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlLabel1() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.Label1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Label1";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "color: red");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the 200×40 green button that creates a symbol. Its caption comes from
        /// DASHBOARD_SYMBOL_ADD. Its Click event is wired to ButtonCreatSymbol_OnClick on the base
        /// class.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonCreatSymbol() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonCreatSymbol = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonCreatSymbol";
            @__ctrl.Width = 200;
            @__ctrl.Height = 40;
            @__ctrl.Color = "Green";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "DASHBOARD_SYMBOL_ADD"), System.Globalization.CultureInfo.CurrentCulture);
            // The handler is attached inside the template builder, so the click is wired only
            // after ConfigRow4 has instantiated its content. A postback that never builds this row
            // would not raise the handler.
            @__ctrl.Click += new System.EventHandler(this.ButtonCreatSymbol_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of ConfigRow4: TextBox1 in a left-aligned div, Label1 in a padded div, and the
        /// create button in a right-aligned SaveDiv. Each div opened in one literal is closed in
        /// the next.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control19(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div class=\"align-left mt-3\">\r\n                        "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBox1();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    </div>\r\n                    <div class=\"align-left\" style=\"padding: 5px\">\r\n                        "));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControlLabel1();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"SaveDiv align-right pr-4\">\r\n                        "));
            usercontrols_button_ascx @__ctrl3 = this.@__BuildControlButtonCreatSymbol();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Builds the single row of the new-symbol tab. Its title comes from the resource key
        /// "Name", whose case differs from the upper-case keys used elsewhere, and its subtitle
        /// from CONFIG_DASHBOARD_SYMBOL_DISPLAY_NAME_DESC.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRow4() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRow4 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control19);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRow4";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "Name"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DASHBOARD_SYMBOL_DISPLAY_NAME_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the new-symbol tab: only ConfigRow4.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control18(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigRow4();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }
        
        /// <summary>
        /// Builds the tab for creating a symbol, stored in ConfigTabNew, with its caption from
        /// CONFIG_TAB_NEW and heading from SYMBOL_CREATE.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabNew() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabNew = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control18);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabNew";
            // The tab's own save button is hidden; on this tab the action comes from
            // ButtonCreatSymbol inside ConfigRow4.
            @__ctrl.HideSaveButton = true;
            @__ctrl.Tab = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_TAB_NEW"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SYMBOL_CREATE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the main content template. It adds, in render order, the general tab, the meteo
        /// tab, the symbols placeholder, the icon popup, and the new-symbol tab. Each child builder
        /// runs here, so every field set by the top-level builders is assigned once the master page
        /// instantiates this template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    \r\n    "));
            usercontrols_config_configtabcontrol_ascx @__ctrl1 = this.@__BuildControlConfigTabMainSettings();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    \r\n    "));
            usercontrols_config_configtabcontrol_ascx @__ctrl2 = this.@__BuildControlMeteoTab();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    \r\n    "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl3 = this.@__BuildControlSymbolsPLaceHolder();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            usercontrols_iconselecterpopup_ascx @__ctrl4 = this.@__BuildControliconPopUp();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    \r\n    "));
            usercontrols_config_configtabcontrol_ascx @__ctrl5 = this.@__BuildControlConfigTabNew();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        /// Sets up the page itself. It names the master page, runs InitializeCulture, and registers
        /// the two content templates. The only direct child it adds is a whitespace literal,
        /// because content pages render through the master page's placeholders.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_dashboard_dashboardtopconfig_aspx @__ctrl) {
            // MasterPageFile is set before any content template is registered, so the templates
            // attach to Config.master.
            @__ctrl.MasterPageFile = "~/MasterPages/Config.master";
            // InitializeCulture runs before any builder calls GetGlobalResourceObject, so the
            // resource strings and CultureInfo.CurrentCulture used for the Title, Subtitle and
            // caption lookups reflect the culture chosen there.
            this.InitializeCulture();
            // The names "head" and "ContentPlaceHolder" must match ContentPlaceHolder IDs in
            // Config.master; ASP.NET rejects a content template whose name has no matching
            // placeholder.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent2)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // A page with a master page renders only through the master; this whitespace literal
            // is its one direct child.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
        }
        
        /// <summary>
        /// Runs before the page lifecycle events. It calls the base initialization first, then
        /// builds the control tree, then adds the shared file dependencies. Because
        /// __fileDependencies is read here, the constructor must already have filled it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_dashboard_dashboardtopconfig_aspx.@__fileDependencies);
            // ValidateInput turns on request validation for this request, so reading form, query
            // string or cookie values that contain markup-like input throws
            // HttpRequestValidationException.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed integer for this page type rather than computing one.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 1165105711;
        }
        
        /// <summary>
        /// Hands the request to the base Page pipeline unchanged, which drives FrameworkInitialize
        /// and the rest of the lifecycle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}

#pragma warning restore 1591
