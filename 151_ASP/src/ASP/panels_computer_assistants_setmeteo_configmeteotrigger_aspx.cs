/*
 * Builds the control tree of a configuration page for a meteo trigger. It points the page at the
 * Config master page, fills that page's ContentPlaceHolder with one config tab, and places seven
 * titled rows in the tab; the rows hold a description text box, two program editors, two list
 * choosers, a value-type drop-down and a delete button. Control runs from FrameworkInitialize to
 * __BuildControlTree and then through nested template builders, each creating a row and, when that
 * row instantiates its Content template, the inner control. The inner controls land in inherited
 * fields for the base class's code, and a static file-dependency list is built once and shared by
 * every instance.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    using System.Globalization;

    using System.Resources;


    /// <summary>
    /// Adds the layout-building code to the base page class and also implements IHttpHandler, so
    /// the runtime can pass this page a request directly through ProcessRequest.
    /// </summary>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    public class panels_computer_assistants_setmeteo_configmeteotrigger_aspx : global::Panels_Computer_Assistants_SetMeteo_ConfigMeteoTrigger, System.Web.IHttpHandler {
        
        /// <summary>
        /// Guards the one-time dependency setup in the constructor. Because it is static, only the
        /// first instance in the application domain builds the list and later instances skip it.
        /// </summary>
        private static bool @__initialized;

        /// <summary>
        /// Holds the wrapped form of the dependency paths, built once and handed to every instance
        /// in FrameworkInitialize. The value only passes between GetWrappedFileDependencies and
        /// AddWrappedFileDependencies, which is why it is typed as object.
        /// </summary>
        private static object @__fileDependencies;

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_setmeteo_configmeteotrigger_aspx() {
            string[] dependencies;
            // Set on every instance and outside the flag check, so each page object knows its own
            // virtual path even when the shared dependency setup is skipped.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetMeteo/ConfigMeteoTrigger.aspx";
            if ((global::ASP.panels_computer_assistants_setmeteo_configmeteotrigger_aspx.@__initialized == false)) {
                // Lists the master page, each user control in both its markup and code file, and
                // this page's own two files, so a change to any of them invalidates the page. The
                // array size must match the highest index plus one: 30 slots for indexes 0 to 29,
                // and a new path needs a larger array.
                dependencies = new string[30];
                dependencies[0] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[1] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx.cs";
                dependencies[2] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[3] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx.cs";
                dependencies[4] = "~/UserControls/Config/BoolControl.ascx";
                dependencies[5] = "~/UserControls/Button.ascx";
                dependencies[6] = "~/UserControls/Config/BoolControl.ascx.cs";
                dependencies[7] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[8] = "~/UserControls/Config/ConfigTabPrgControl.ascx";
                dependencies[9] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                dependencies[10] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx";
                dependencies[11] = "~/UserControls/Config/ConfigSubRowControl.ascx.cs";
                dependencies[12] = "~/UserControls/Config/PrgEditControl.ascx";
                dependencies[13] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx";
                dependencies[14] = "~/Panels/Computer/Assistants/SetMeteo/ConfigMeteoTrigger.aspx.cs";
                dependencies[15] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx.cs";
                dependencies[16] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[17] = "~/MasterPages/Config.master";
                dependencies[18] = "~/UserControls/Config/ConfigTabPrgControl.ascx.cs";
                dependencies[19] = "~/UserControls/AnimatedListElement.ascx";
                dependencies[20] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[21] = "~/Panels/Computer/Assistants/SetMeteo/ConfigMeteoTrigger.aspx";
                dependencies[22] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[23] = "~/UserControls/AnimatedListElements.ascx";
                dependencies[24] = "~/UserControls/Button.ascx.cs";
                dependencies[25] = "~/UserControls/AnimatedListElements.ascx.cs";
                dependencies[26] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[27] = "~/UserControls/AnimatedListElement.ascx.cs";
                dependencies[28] = "~/MasterPages/Config.master.cs";
                dependencies[29] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx";
                // Wrapped once and cached in the static field. If anything before the next line
                // throws, the flag stays false and the next instance tries again.
                global::ASP.panels_computer_assistants_setmeteo_configmeteotrigger_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // The flag is raised only after the field is assigned, so a true flag always comes
                // with a populated dependency list.
                global::ASP.panels_computer_assistants_setmeteo_configmeteotrigger_aspx.@__initialized = true;
            }
        }

        /// <summary>
        /// Creates the description text box and stores it in the inherited DescTrigger field, where
        /// the base class can read what the user typed. Its only caller is the description row's
        /// template body, so DescTrigger stays unset by this class until that row instantiates its
        /// Content template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlDescTrigger() {

            global::System.Web.UI.WebControls.TextBox @__ctrl;
            // When an object activator is registered, it supplies the instance and its result is
            // cast directly. It must therefore return a TextBox for this type, or the following
            // assignments run against null.
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                // With no activator registered, the control is constructed directly with its
                // parameterless constructor.
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.DescTrigger = @__ctrl;
            // Marks this page as the template that holds the text box. The box is created here but
            // ends up parented inside a row user control.
            @__ctrl.TemplateControl = this;

            // The page's style sheet theme skin is applied before the ID and any later property
            // assignments, so values set after this call win over the skin.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The ID matches the field name and is what the box's postback data is keyed by, so
            // renaming it changes how posted values are matched on the next request.
            @__ctrl.ID = "DescTrigger";
    
            return @__ctrl;
        }

        /// <summary>
        /// Template body for the description row. It adds a whitespace literal, the text box and
        /// another literal to the container, in that order, and that order is their render order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            // Any Control implements IParserAccessor, so this cast succeeds for the container.
            // AddParsedSubObject is the call that attaches each child to it.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));

                global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlDescTrigger();
                @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Builds the first row, the description row. Its Content template is assigned before
        /// InitializeAsUserControl, and its titles are assigned after it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control3() {

            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }

            // Wrapping the builder method in a template defers creation of the text box. The box
            // is built when the row instantiates Content into a container, not at this point.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));

            // Prepares the row, which is created in code rather than parsed from markup, to work
            // with this page. It runs before the Title and Subtitle assignments.
            @__ctrl.InitializeAsUserControl(this.Page);

            // Title and Subtitle come from the global "Resource" resource class and are converted
            // with the current culture. Convert.ToString turns a null lookup result into an empty
            // string rather than throwing.
            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);

            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_DESCRIPTION_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
    
            return @__ctrl;
        }

        /// <summary>
        /// Creates the editor for the main trigger program and stores it in PrgMain. Unlike
        /// PrgRule, it sets no PrgReturnType, so the editor keeps whatever default the control has.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_prgeditcontrol_ascx @__BuildControlPrgMain() {

            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_prgeditcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_prgeditcontrol_ascx();
            }
            this.PrgMain = @__ctrl;

            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgMain";
    
            return @__ctrl;
        }

        /// <summary>
        /// Template body of the main-program row: whitespace, the PrgMain editor, whitespace.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control6(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));

                global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl1 = this.@__BuildControlPrgMain();
                @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Builds the second row, which hosts the main program editor and takes its Title and
        /// Subtitle from the CONFIG_METEO_TRIGGER_PRG resource keys.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control5() {

            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }

            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));

            @__ctrl.InitializeAsUserControl(this.Page);

            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_TRIGGER_PRG"), global::System.Globalization.CultureInfo.CurrentCulture);

            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_TRIGGER_PRG_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
    
            return @__ctrl;
        }

        /// <summary>
        /// Creates the delay-time chooser and stores it in DelayTimeChooser. Only the ID is set
        /// here, so this class gives the list no entries or selection.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_animatedlistelements_ascx @__BuildControlDelayTimeChooser() {

            global::ASP.usercontrols_animatedlistelements_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_animatedlistelements_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_animatedlistelements_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_animatedlistelements_ascx();
            }
            this.DelayTimeChooser = @__ctrl;

            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "DelayTimeChooser";
    
            return @__ctrl;
        }

        /// <summary>
        /// Template body of the delay-time row, which wraps the chooser in whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control8(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                   "));

                global::ASP.usercontrols_animatedlistelements_ascx @__ctrl1 = this.@__BuildControlDelayTimeChooser();
                @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Builds the third row, which holds the delay-time chooser and is titled from the
        /// CONFIG_METEO_DELAY_TIME keys.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control7() {

            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }

            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control8));

            @__ctrl.InitializeAsUserControl(this.Page);

            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_DELAY_TIME"), global::System.Globalization.CultureInfo.CurrentCulture);

            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_DELAY_TIME_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
    
            return @__ctrl;
        }

        /// <summary>
        /// Creates the block-time chooser. It has the same control type as DelayTimeChooser and
        /// differs from it only in field and ID, so code must use the field, not the type, to tell
        /// the two apart.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_animatedlistelements_ascx @__BuildControlBlockTimeChooser() {

            global::ASP.usercontrols_animatedlistelements_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_animatedlistelements_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_animatedlistelements_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_animatedlistelements_ascx();
            }
            this.BlockTimeChooser = @__ctrl;

            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BlockTimeChooser";
    
            return @__ctrl;
        }

        /// <summary>
        /// Template body of the block-time row, which wraps the chooser in whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control10(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                     "));

                global::ASP.usercontrols_animatedlistelements_ascx @__ctrl1 = this.@__BuildControlBlockTimeChooser();
                @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Builds the fourth row, which holds the block-time chooser and is titled from the
        /// CONFIG_METEO_BLOCK_TIME keys.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control9() {

            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }

            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control10));

            @__ctrl.InitializeAsUserControl(this.Page);

            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_BLOCK_TIME"), global::System.Globalization.CultureInfo.CurrentCulture);

            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_BLOCK_TIME_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
    
            return @__ctrl;
        }

        /// <summary>
        /// Creates the value-type drop-down and stores it in DropDownValueType. As a plain web
        /// control, it gets TemplateControl and the skin the way the text box does instead of
        /// InitializeAsUserControl. No items are added here.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.DropDownList @__BuildControlDropDownValueType() {

            global::System.Web.UI.WebControls.DropDownList @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.DropDownList)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.DropDownList();
            }
            this.DropDownValueType = @__ctrl;
            @__ctrl.TemplateControl = this;

            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DropDownValueType";
    
            return @__ctrl;
        }

        /// <summary>
        /// Template body of the value-type row: whitespace, the drop-down, whitespace.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control12(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));

                global::System.Web.UI.WebControls.DropDownList @__ctrl1 = this.@__BuildControlDropDownValueType();
                @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Builds the fifth row, which holds the value-type drop-down and is titled from the
        /// CONFIG_METEO_TRIGGER_VALUE_TYPE keys.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control11() {

            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }

            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control12));

            @__ctrl.InitializeAsUserControl(this.Page);

            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_TRIGGER_VALUE_TYPE"), global::System.Globalization.CultureInfo.CurrentCulture);

            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_TRIGGER_VALUE_TYPE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
    
            return @__ctrl;
        }

        /// <summary>
        /// Creates the editor for the rule program and stores it in PrgRule. Its markup also sets
        /// the return type of the program being edited.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_prgeditcontrol_ascx @__BuildControlPrgRule() {

            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_prgeditcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_prgeditcontrol_ascx();
            }
            this.PrgRule = @__ctrl;

            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgRule";
            // Set after initialization and only on this editor, so the rule program is declared as
            // returning "bool" while PrgMain keeps its default.
            @__ctrl.PrgReturnType = "bool";
    
            return @__ctrl;
        }

        /// <summary>
        /// Template body of the rule-program row: whitespace, the PrgRule editor, whitespace.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control14(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));

                global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl1 = this.@__BuildControlPrgRule();
                @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Builds the sixth row, which holds the rule editor and is titled from the
        /// CONFIG_METEO_TRIGGER_RULE_PRG keys.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control13() {

            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }

            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control14));

            @__ctrl.InitializeAsUserControl(this.Page);

            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_TRIGGER_RULE_PRG"), global::System.Globalization.CultureInfo.CurrentCulture);

            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_TRIGGER_RULE_PRG_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
    
            return @__ctrl;
        }

        /// <summary>
        /// Creates the delete button as a user control rather than a plain web button. It sets a
        /// width of 150, the color "Red", the ID and a localized caption after initialization.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlDeleteTriggerButton() {

            global::ASP.usercontrols_button_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.DeleteTriggerButton = @__ctrl;

            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Width = 150;
            @__ctrl.Color = "Red";
            @__ctrl.ID = "DeleteTriggerButton";
            // The caption uses the same resource key as the delete row's subtitle, so one resource
            // edit changes both texts.
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_TRIGGER_DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Subscribes the inherited DeleteTriggerButton_OnClick handler to this instance. If
            // the row's template is instantiated more than once, each new button gets its own
            // subscription.
            @__ctrl.Click += new System.EventHandler(this.DeleteTriggerButton_OnClick);
    
            return @__ctrl;
        }

        /// <summary>
        /// Template body of the delete row. The literal before the button opens a right-floated div
        /// and the literal after closes it, so the two must stay paired around the button.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control16(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div style=\"float: right\">\r\n                        "));

                global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlDeleteTriggerButton();
                @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }

        /// <summary>
        /// Builds the seventh and last row. Its Title uses the generic DELETE key and its Subtitle
        /// reuses CONFIG_METEO_TRIGGER_DELETE.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControl__control15() {

            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }

            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control16));

            @__ctrl.InitializeAsUserControl(this.Page);

            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);

            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_TRIGGER_DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);
    
            return @__ctrl;
        }

        /// <summary>
        /// Tab body holding the seven rows in a fixed order: description, main program, delay time,
        /// block time, value type, rule program and delete. Each row builder is called only when
        /// this template is instantiated, and the call order is the on-screen order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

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
            // The extra blank lines in this literal only change the whitespace emitted between the
            // block-time and value-type rows.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            \r\n            \r\n                "));

                global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl5 = this.@__BuildControl__control11();
                @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n              "));

                global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl6 = this.@__BuildControl__control13();
                @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));

                global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl7 = this.@__BuildControl__control15();
                @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }

        /// <summary>
        /// Creates the single config tab, stores it in ConfigTabMeteoTrigger, and hands it the
        /// seven-row body as its Content template. The tab caption comes from
        /// CONFIG_METEO_BASIC_SETTINGS.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabMeteoTrigger() {

            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabMeteoTrigger = @__ctrl;

            // As with the rows, the tab's body and every control under it are built only when the
            // tab instantiates Content.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));

            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabMeteoTrigger";

            @__ctrl.Tab = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_METEO_BASIC_SETTINGS"), global::System.Globalization.CultureInfo.CurrentCulture);
    
            return @__ctrl;
        }

        /// <summary>
        /// Content supplied to the master page's placeholder. It puts the config tab between
        /// whitespace literals when the master page instantiates the template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlMainContent2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));

                global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl1 = this.@__BuildControlConfigTabMeteoTrigger();
                @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }

        /// <summary>
        /// Sets up the page-level pieces in order: the master page file, the culture, then the
        /// content template. The master page file has to be known before the master page is loaded,
        /// which is why it is set during initialization.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_setmeteo_configmeteotrigger_aspx @__ctrl) {
            @__ctrl.MasterPageFile = "~/MasterPages/Config.master";
            // Runs before any resource lookup. The lookups in the row and tab builders happen
            // later, when the templates are instantiated, so they see the culture chosen here.
            this.InitializeCulture();

            // The key "ContentPlaceHolder" has to match a placeholder ID in Config.master, or the
            // content has no place to go.
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlMainContent2)));
        }

        /// <summary>
        /// Entry point where the runtime asks the page to build itself. The base initialization
        /// runs first, then the control tree, then the shared dependency list is registered.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            // Registers the list built by the first instance's constructor, so every page object
            // reports the same set of files.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_setmeteo_configmeteotrigger_aspx.@__fileDependencies);
            // Turns on request validation for this page. Form, query string and cookie values are
            // then checked when they are first read, not here.
            this.Request.ValidateInput();
        }

        /// <summary>
        /// Returns a constant, so every instance of this page reports the same value and it
        /// identifies the page type rather than a single object.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return -65005785;
        }

        /// <summary>
        /// Satisfies the IHttpHandler contract declared on the class by passing the request
        /// straight to the base page's processing.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
