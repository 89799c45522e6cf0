/*
 * Builds the control tree of the weather settings tab at run time and draws it.
 * FrameworkInitialize calls __BuildControlTree, which creates one tab control, adds it as this
 * control's only child and hands drawing to __Render__control1. The tab's content is a chain of
 * template builders. Each template method adds literal whitespace and one builder's result to the
 * container it is given, so a row is built only when its own Content template is instantiated.
 * Every builder stores its new control in an inherited field before setting properties, so the
 * class's own code can reach each control through that field.
 */
namespace ASP {
    using System;
    
    
    /// <summary>
    /// Each instance is a view of the base class UserControls_Config_ConfigTabWeather. It fills
    /// that class's control fields (ConfigTabWeather, ConfigRowCommon, ListBoxSafetyPosition and
    /// the others) while the tree is built.
    /// </summary>
    public class usercontrols_config_configtabweather_ascx : global::UserControls_Config_ConfigTabWeather {
        /// <summary>
        /// Static flag shared by every instance in the process. Only the first constructor run
        /// finds it false and loads the string resource; later instances reuse the cached value.
        /// </summary>
        private static bool __initialized;
        
        /// <summary>
        /// Static cache of the string resource that ReadStringResource returns. FrameworkInitialize
        /// passes it to SetStringResourcePointer, so it must already be set when that runs, and the
        /// constructor sets it first.
        /// </summary>
        private static object @__stringResource;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_config_configtabweather_ascx() {
            // The app-relative path is set on every instance, not just the first, because it is
            // per-instance state of the control.
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigTabWeather.ascx";
            // The check and the two assignments below are not guarded by a lock. The value loaded
            // is the same on every call, so a second load only repeats the read.
            if ((global::ASP.usercontrols_config_configtabweather_ascx.@__initialized == false)) {
                global::ASP.usercontrols_config_configtabweather_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_config_configtabweather_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Builds the single-row list box placed in the common row's safety-position sub row. The
        /// inherited ListBoxSafetyPosition field holds null until the sub row's Content template is
        /// instantiated and this method runs.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxSafetyPosition() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            // When the shared WebObjectActivator is set, it supplies the instance. Otherwise the
            // list box is created with new. The same pattern opens every builder in this class.
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                // The result of GetService is cast straight to ListBox, so a provider must return
                // that exact type or a subclass, or the cast throws.
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            // The field is assigned before any property is set, so it always names the same object
            // that is added to the tree.
            this.ListBoxSafetyPosition = @__ctrl;
            System.Web.UI.TemplateControl @__parser = this;
            // Setting TemplateControl ties the list box to this user control, so relative paths
            // and resources resolve against it rather than the page.
            @__ctrl.TemplateControl = @__parser;
            // The skin is applied before ID, Width, Rows and SelectionMode are set, so these
            // explicit values override any skin value for the same property.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxSafetyPosition";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            // With Rows set to 1 and single selection, the box shows one line at a time and allows
            // one chosen item. No items are added here.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the safety-position sub row. It receives the container that the
        /// template is instantiated into and adds, in order, leading whitespace, the list box and
        /// trailing whitespace.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control __ctrl) {
            // Child controls are added through IParserAccessor.AddParsedSubObject, the same path
            // markup parsing uses, so literal text and controls keep their order in the
            // container's Controls collection.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 66 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 67 "UserControls\Config\ConfigTabWeather.ascx"
            // The list box builder runs here, at template instantiation, not when the sub row
            // itself is created.
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.@__BuildControlListBoxSafetyPosition();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl1);
            
            #line 70 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Builds the only sub row of the common row. Its Content template is
        /// __BuildControl__control4, so the safety-position list box is created only when this sub
        /// row instantiates that template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowSafetyPosition() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowSafetyPosition = @__ctrl;
            // CompiledTemplateBuilder wraps the method delegate as an ITemplate. InstantiateIn
            // calls the delegate with the target container, and each call builds a new list box
            // and reassigns ListBoxSafetyPosition.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            // InitializeAsUserControl(this.Page) attaches the child user control to the page and
            // runs its own initialization before ID and the titles are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowSafetyPosition";
            
            #line 65 "UserControls\Config\ConfigTabWeather.ascx"
            // The title is a fixed literal, unlike the other rows, whose titles come from the
            // global "Resource" file. It does not change with the current culture.
            @__ctrl.Title = "Sicherheitsposition";
            
            #line default
            #line hidden
            
            #line 65 "UserControls\Config\ConfigTabWeather.ascx"
            // IsLastSubRow marks this as the final sub row of its row. The same flag is set on the
            // meteo-link sub row, the last one of the wind row.
            @__ctrl.IsLastSubRow = true;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the common row. Between whitespace literals it adds the
        /// safety-position sub row, the only child of that row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 63 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 64 "UserControls\Config\ConfigTabWeather.ascx"
            // Building the sub row here also attaches its Content template, but the template
            // itself runs only when the sub row instantiates it.
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigSubRowSafetyPosition();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl1);
            
            #line 71 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Builds the common row, the first of the two rows in the tab. It holds the
        /// safety-position sub row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowCommon() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowCommon = @__ctrl;
            // __BuildControl__control3 becomes this row's Content. ConfigSubRowSafetyPosition
            // stays null until the row instantiates it.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowCommon";
            
            #line 61 "UserControls\Config\ConfigTabWeather.ascx"
            // The subtitle is set to an empty string, where the wind row's subtitle comes from a
            // resource key.
            @__ctrl.Subtitle = "";
            
            #line default
            #line hidden
            
            #line 62 "UserControls\Config\ConfigTabWeather.ascx"
            // The title uses the same resource key as the tab title. GetGlobalResourceObject can
            // return null for a missing key, and Convert.ToString then yields an empty string
            // rather than throwing.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the boolean input of the wind-activation sub row. Only the activator or new call,
        /// the field assignment, page initialization and the ID are set here; all other settings
        /// are left to the bool control itself.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx @__BuildControlBoolWindSpeedActivated() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolWindSpeedActivated = @__ctrl;
            // The child control is initialized against the page before its ID is set, the same
            // order used for every nested user control in this class.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolWindSpeedActivated";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the wind-activation sub row. It places the boolean control between
        /// two whitespace literals with no unit text, unlike the numeric sub rows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control6(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 77 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 78 "UserControls\Config\ConfigTabWeather.ascx"
            // BoolWindSpeedActivated is assigned inside this call, so the field stays null until
            // the template runs.
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1 = this.@__BuildControlBoolWindSpeedActivated();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl1);
            
            #line 79 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Builds the first sub row of the wind row, which holds the boolean activation input. Its
        /// title comes from a resource and it has no subtitle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowWindSpeedActivated() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowWindSpeedActivated = @__ctrl;
            // __BuildControl__control6 is the Content template, so the boolean control is built
            // when the sub row instantiates it.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowWindSpeedActivated";
            
            #line 75 "UserControls\Config\ConfigTabWeather.ascx"
            // Title lookup follows the same rule as elsewhere: a missing key becomes an empty
            // string through Convert.ToString.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WINDSPEEDACTIVATED"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the decimal input for the wind speed limit. The value is typed into the field,
        /// and the template adds the unit text after it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_floatcontrol_ascx @__BuildControlFloatWindSpeedLimit() {
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_floatcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_floatcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_floatcontrol_ascx();
            }
            this.FloatWindSpeedLimit = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "FloatWindSpeedLimit";
            
            #line 86 "UserControls\Config\ConfigTabWeather.ascx"
            // Width is set to the integer 40. Its unit and type are decided by the float control's
            // Width property.
            @__ctrl.Width = 40;
            
            #line default
            #line hidden
            
            #line 86 "UserControls\Config\ConfigTabWeather.ascx"
            // Attributes.Add puts an inline style on the control so entered numbers line up on the
            // right. The identical setting on the gust, delay and locking inputs keeps the columns
            // aligned.
            @__ctrl.Attributes.Add("style", "text-align:right");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the wind-speed-limit sub row. It adds whitespace, the decimal input,
        /// then a literal beginning with " km/h", so the unit shows right after the field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control7(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 84 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 85 "UserControls\Config\ConfigTabWeather.ascx"
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl1 = this.@__BuildControlFloatWindSpeedLimit();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl1);
            
            #line 87 "UserControls\Config\ConfigTabWeather.ascx"
            // The unit is fixed text, not a resource, so it reads the same in every culture.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" km/h\r\n                    "));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Builds the second wind sub row. Its title and subtitle come from paired resource keys,
        /// the subtitle key being the title key with "_DESC" appended.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowWindSpeedLimit() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowWindSpeedLimit = @__ctrl;
            // The decimal input is created when this Content template is instantiated. Until then
            // FloatWindSpeedLimit holds null.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control7));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowWindSpeedLimit";
            
            #line 82 "UserControls\Config\ConfigTabWeather.ascx"
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WINDSPEEDLIMIT"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 83 "UserControls\Config\ConfigTabWeather.ascx"
            // The subtitle lookup uses the "_DESC" key. A missing key gives an empty subtitle
            // rather than an error.
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WINDSPEEDLIMIT_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the decimal input for the gust limit. It matches the wind-speed-limit input
        /// except for its ID and the inherited field it fills.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_floatcontrol_ascx @__BuildControlFloatWindSpeedGustLimit() {
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_floatcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_floatcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_floatcontrol_ascx();
            }
            this.FloatWindSpeedGustLimit = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "FloatWindSpeedGustLimit";
            
            #line 96 "UserControls\Config\ConfigTabWeather.ascx"
            // Same width and alignment as the other numeric inputs, so the gust value lines up
            // under the speed limit.
            @__ctrl.Width = 40;
            
            #line default
            #line hidden
            
            #line 96 "UserControls\Config\ConfigTabWeather.ascx"
            @__ctrl.Attributes.Add("style", "text-align:right");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the gust-limit sub row. Like the speed limit, it follows the input
        /// with a " km/h" literal.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control8(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 94 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 95 "UserControls\Config\ConfigTabWeather.ascx"
            // FloatWindSpeedGustLimit is assigned inside this builder when the template runs.
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl1 = this.@__BuildControlFloatWindSpeedGustLimit();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl1);
            
            #line 97 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" km/h\r\n                    "));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Builds the third wind sub row, for the gust limit. It uses the same title and "_DESC"
        /// subtitle key pattern as the speed-limit sub row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowWindSpeedGustLimit() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowWindSpeedGustLimit = @__ctrl;
            // __BuildControl__control8 is this sub row's Content template.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control8));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowWindSpeedGustLimit";
            
            #line 92 "UserControls\Config\ConfigTabWeather.ascx"
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WINDSPEEDGUSTLIMIT"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 93 "UserControls\Config\ConfigTabWeather.ascx"
            // Convert.ToString with CurrentCulture turns the resource object into text. For a null
            // resource the result is an empty string.
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WINDSPEEDGUSTLIMIT_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the integer input for the delay time. Width and right alignment match the decimal
        /// inputs, so all four numeric fields line up.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_integercontrol_ascx @__BuildControlIntWindSpeedDelayTime() {
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_integercontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_integercontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_integercontrol_ascx();
            }
            this.IntWindSpeedDelayTime = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            // The ID is set after InitializeAsUserControl, as in every other user-control builder
            // here.
            @__ctrl.ID = "IntWindSpeedDelayTime";
            
            #line 107 "UserControls\Config\ConfigTabWeather.ascx"
            @__ctrl.Width = 40;
            
            #line default
            #line hidden
            
            #line 107 "UserControls\Config\ConfigTabWeather.ascx"
            // The right-aligned style set on the delay input.
            @__ctrl.Attributes.Add("style", "text-align:right");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the delay-time sub row. The input is followed by a literal beginning
        /// with " s", a seconds suffix, instead of " km/h".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control9(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 105 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 106 "UserControls\Config\ConfigTabWeather.ascx"
            // IntWindSpeedDelayTime is set inside this call and stays null until the delay sub row
            // instantiates its template.
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl1 = this.@__BuildControlIntWindSpeedDelayTime();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl1);
            
            #line 108 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" s\r\n                    "));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Builds the fourth wind sub row, for the delay time, with a resource title and a "_DESC"
        /// subtitle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowWindSpeedDelayTime() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowWindSpeedDelayTime = @__ctrl;
            // __BuildControl__control9 becomes Content. Each instantiation builds a new integer
            // input and overwrites the inherited field.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control9));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowWindSpeedDelayTime";
            
            #line 103 "UserControls\Config\ConfigTabWeather.ascx"
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WINDSPEEDDELAYTIME"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 104 "UserControls\Config\ConfigTabWeather.ascx"
            // A missing "_DESC" entry leaves the subtitle empty instead of failing the build.
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WINDSPEEDDELAYTIME_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the integer input for the locking time, configured exactly like the delay input
        /// apart from its ID and field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_integercontrol_ascx @__BuildControlIntWindSpeedLockingTime() {
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_integercontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_integercontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_integercontrol_ascx();
            }
            this.IntWindSpeedLockingTime = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "IntWindSpeedLockingTime";
            
            #line 118 "UserControls\Config\ConfigTabWeather.ascx"
            // Same width as the other numeric inputs.
            @__ctrl.Width = 40;
            
            #line default
            #line hidden
            
            #line 118 "UserControls\Config\ConfigTabWeather.ascx"
            @__ctrl.Attributes.Add("style", "text-align:right");
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the locking-time sub row. Like the delay row, it appends a literal
        /// beginning with " s" after the input.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control10(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 116 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 117 "UserControls\Config\ConfigTabWeather.ascx"
            // IntWindSpeedLockingTime is filled here when the template runs.
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl1 = this.@__BuildControlIntWindSpeedLockingTime();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl1);
            
            #line 119 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" s\r\n                    "));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Builds the fifth wind sub row, for the locking time, using the same resource key pattern
        /// as the other numeric sub rows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowWindSpeedLockingTime() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowWindSpeedLockingTime = @__ctrl;
            // __BuildControl__control10 is the Content template.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control10));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowWindSpeedLockingTime";
            
            #line 114 "UserControls\Config\ConfigTabWeather.ascx"
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WINDSPEEDLOCKINGTIME"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 115 "UserControls\Config\ConfigTabWeather.ascx"
            // The subtitle comes from the "_DESC" resource key.
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WINDSPEEDLOCKINGTIME_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the second list box, placed in the wind row's last sub row. Its width, row count
        /// and selection mode match the safety-position list box, and no items are added here
        /// either.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxWindSpeedMeteoLink() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            // The field is assigned before skinning and property setup, as in the other list box
            // builder.
            this.ListBoxWindSpeedMeteoLink = @__ctrl;
            System.Web.UI.TemplateControl @__parser = this;
            @__ctrl.TemplateControl = @__parser;
            // The skin is applied before the explicit settings below, so the 200-pixel width and
            // single-row, single-select setup always win.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxWindSpeedMeteoLink";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the meteo-link sub row. It places the list box between two
        /// whitespace literals with no unit text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control11(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 138 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 139 "UserControls\Config\ConfigTabWeather.ascx"
            // ListBoxWindSpeedMeteoLink is assigned inside this call, so it is null until this
            // template is instantiated.
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.@__BuildControlListBoxWindSpeedMeteoLink();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl1);
            
            #line 142 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Builds the sixth and last wind sub row. It is the only one in the wind row that sets
        /// IsLastSubRow, and it also takes a title and a "_DESC" subtitle from resources.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowWindSpeedMeteoLink() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowWindSpeedMeteoLink = @__ctrl;
            // __BuildControl__control11 is the Content template holding the list box.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control11));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowWindSpeedMeteoLink";
            
            #line 136 "UserControls\Config\ConfigTabWeather.ascx"
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WINDSPEEDMETEOLINK"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 136 "UserControls\Config\ConfigTabWeather.ascx"
            // IsLastSubRow is set between the title and subtitle. All three are plain property
            // sets, so their order does not matter here.
            @__ctrl.IsLastSubRow = true;
            
            #line default
            #line hidden
            
            #line 137 "UserControls\Config\ConfigTabWeather.ascx"
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WINDSPEEDMETEOLINK_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the wind row. It adds the six sub rows in display order: activation,
        /// speed limit, gust limit, delay time, locking time, meteo link, each followed by a
        /// whitespace literal. Changing the order of these calls changes their order in the
        /// container and on screen.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 74 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 76 "UserControls\Config\ConfigTabWeather.ascx"
            // Each sub row is built and added before the next one is built. Every sub row builder
            // only assigns its own field, so reordering changes layout but not which fields get
            // filled.
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigSubRowWindSpeedActivated();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl1);
            
            #line 80 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 81 "UserControls\Config\ConfigTabWeather.ascx"
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigSubRowWindSpeedLimit();
            
            #line default
            #line hidden
            // Adding through the parser accessor appends to the container's Controls collection,
            // so the index of each sub row follows the call order.
            __parser.AddParsedSubObject(@__ctrl2);
            
            #line 88 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 90 "UserControls\Config\ConfigTabWeather.ascx"
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl3 = this.@__BuildControlConfigSubRowWindSpeedGustLimit();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl3);
            
            #line 98 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 100 "UserControls\Config\ConfigTabWeather.ascx"
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl4 = this.@__BuildControlConfigSubRowWindSpeedDelayTime();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl4);
            
            #line 109 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 111 "UserControls\Config\ConfigTabWeather.ascx"
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl5 = this.@__BuildControlConfigSubRowWindSpeedLockingTime();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl5);
            
            #line 120 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 121 "UserControls\Config\ConfigTabWeather.ascx"
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl6 = this.@__BuildControlConfigSubRowWindSpeedMeteoLink();
            
            #line default
            #line hidden
            // The meteo-link sub row is appended last, matching its IsLastSubRow flag.
            __parser.AddParsedSubObject(@__ctrl6);
            
            #line 143 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Builds the second row of the tab, which groups all wind settings. Its title and subtitle
        /// come from the CONFIG_WEATHER_WIND keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowWind() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowWind = @__ctrl;
            // __BuildControl__control5 is the Content template. The six wind sub rows exist only
            // after this row instantiates it.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowWind";
            
            #line 72 "UserControls\Config\ConfigTabWeather.ascx"
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WIND"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 73 "UserControls\Config\ConfigTabWeather.ascx"
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_WIND_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the tab. It adds the common row first and the wind row second, with
        /// whitespace literals around and between them.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 58 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 60 "UserControls\Config\ConfigTabWeather.ascx"
            // The common row and its Content template are created here. The nested sub row waits
            // for that template to be instantiated.
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigRowCommon();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl1);
            
            #line 68 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 69 "UserControls\Config\ConfigTabWeather.ascx"
            // The wind row is built second, so it comes after the common row in the tab's content.
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigRowWind();
            
            #line default
            #line hidden
            __parser.AddParsedSubObject(@__ctrl2);
            
            #line 145 "UserControls\Config\ConfigTabWeather.ascx"
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Builds the tab control, the root of the visible tree. Its Content template
        /// __BuildControl__control2 produces both rows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabWeather() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            // The ConfigTabWeather field is assigned as soon as the instance exists. It is the
            // first inherited field to be set while the tree is built.
            this.ConfigTabWeather = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabWeather";
            
            #line 56 "UserControls\Config\ConfigTabWeather.ascx"
            // The Tab value is a fixed literal, not a resource. Any code that matches tabs by this
            // value must use the same text.
            @__ctrl.Tab = "Wetter";
            
            #line default
            #line hidden
            
            #line 57 "UserControls\Config\ConfigTabWeather.ascx"
            // The tab title uses the same CONFIG_WEATHER_TITLE key as the common row, so both show
            // the same text and both are empty if the key is missing.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_WEATHER_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the root of the tree for the control passed in, which FrameworkInitialize passes
        /// as this. It adds the tab as the only child and installs the render delegate that draws
        /// it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(usercontrols_config_configtabweather_ascx @__ctrl) {
            
            #line 54 "UserControls\Config\ConfigTabWeather.ascx"
            // Only the tab is built eagerly here. Its rows and sub rows follow through the chain
            // of Content templates.
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl1 = this.@__BuildControlConfigTabWeather();
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // This is the only AddParsedSubObject call on the user control itself, so the tab ends
            // up at Controls[0], the index the render delegate depends on.
            @__parser.AddParsedSubObject(@__ctrl1);
            // Once a render delegate is set, rendering this control calls __Render__control1 with
            // this control as the container instead of rendering the children in the usual way.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control1));
        }
        
        /// <summary>
        /// Draws the stylesheet link and then the tab. It receives the user control as
        /// parameterContainer and renders its first child, the tab from __BuildControlTree.
        /// </summary>
        private void @__Render__control1(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            
            #line 53 "UserControls\Config\ConfigTabWeather.ascx"
            __w.Write("\r\n\r\n<link rel=\"stylesheet\" type=\"text/css\" href=\"");
            
            #line default
            #line hidden
            
            #line 54 "UserControls\Config\ConfigTabWeather.ascx"
            // ResolveUrl turns the app-relative "~/css/..." path into a URL relative to the
            // current request. The query string stays as written, so the link's URL changes only
            // when that literal changes.
            __w.Write(this.Page.ResolveUrl("~/css/altavio-sharing.css?rev16382"));
            
            #line default
            #line hidden
            
            #line 54 "UserControls\Config\ConfigTabWeather.ascx"
            // This closes the href attribute and the link tag, which opened in the first Write, so
            // these writes must stay together and in this order to produce valid markup.
            __w.Write("\"/>\r\n\r\n\r\n");
            
            #line default
            #line hidden
            
            #line 59 "UserControls\Config\ConfigTabWeather.ascx"
            // Controls[0] assumes the tab is the first child. Adding another child before it in
            // __BuildControlTree would render the wrong control here, and with no children this
            // index would throw.
            parameterContainer.Controls[0].RenderControl(__w);
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Runs when the framework initializes this control. The base call comes first, then the
        /// string resource pointer, then tree building, so resource text is available before any
        /// child control is created.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // The cached value from the static field is passed here. It was loaded in the
            // constructor, which always runs before this method.
            this.SetStringResourcePointer(global::ASP.usercontrols_config_configtabweather_ascx.@__stringResource, 0);
            // The tree is built against this instance. This fills the inherited ConfigTabWeather
            // field at once, while the row and sub row fields wait for their templates.
            this.@__BuildControlTree(this);
        }
    }
}
