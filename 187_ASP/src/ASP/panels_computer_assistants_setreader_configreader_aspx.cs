/*
 * Builds the server-side control tree for a configuration page that uses the Config master page
 * and shows seven tabs. The reader tab holds synchronize, status and persons rows, and the keys
 * tab holds a form for entering a new key. FrameworkInitialize drives the work: __BuildControlTree
 * sets the master page and registers __BuildControlMainContent2 for the master's
 * ContentPlaceHolder. When that template is instantiated, it calls per-control builders that
 * register nested template methods for the rows' contents. Each builder stores its control in an
 * inherited field and wires Click events to inherited handlers, and a static dependency list is
 * shared by every instance.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.Compilation;
    using System.Web.Configuration;
    using System.Web.Profile;
    using System.Web.Routing;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Globalization;
    
    
    /// <summary>
    /// Page handler layered over Panels_Computer_Assistants_SetReader_ConfigReader.
    /// IRequiresSessionState gives each request read and write access to session state, and the
    /// IHttpHandler implementation lets ASP.NET hand requests straight to ProcessRequest. Every
    /// control built below lands in a field of the base class, so code there works on the same
    /// instances this class creates.
    /// </summary>
    [System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class panels_computer_assistants_setreader_configreader_aspx : Panels_Computer_Assistants_SetReader_ConfigReader, System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler {
        
        /// <summary>
        /// Becomes true once an instance has filled __fileDependencies. Instances that see it true
        /// skip the 72-entry list and reuse the stored object. It is static, so one value serves
        /// every request in the application domain.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Wrapped list of files the page depends on. GetWrappedFileDependencies produces it in the
        /// constructor, and FrameworkInitialize attaches it to every instance so ASP.NET can notice
        /// when any listed file changes.
        /// </summary>
        private static object @__fileDependencies;
        
        /// <summary>
        /// Records the page's app-relative path and, while the static flag is still false, builds
        /// the dependency list. The array mixes markup files with their .cs companions for the page
        /// itself, the Config master page, a popup control and the user controls reachable from the
        /// page. A change to any of them affects how this page is built.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_setreader_configreader_aspx() {
            // Location of this page's markup within the application; the same path appears again
            // as dependencies[65].
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetReader/ConfigReader.aspx";
            if ((ASP.panels_computer_assistants_setreader_configreader_aspx.@__initialized == false)) {
                // The size 72 matches indexes 0 through 71 below. Adding a file means raising this
                // count as well, because an assignment at index 72 would throw
                // IndexOutOfRangeException.
                string[] dependencies = new string[72];
                dependencies[0] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[1] = "~/Panels/Computer/Assistants/SetReader/ConfigReader.aspx.cs";
                dependencies[2] = "~/UserControls/BootstrapButton.ascx";
                dependencies[3] = "~/UserControls/Map/MapSwitchControl.ascx";
                dependencies[4] = "~/UserControls/Config/ApplicationStartStopControl.ascx";
                dependencies[5] = "~/UserControls/Config/ColorControl.ascx.cs";
                dependencies[6] = "~/UserControls/Map/MapDirectorControl.ascx.cs";
                dependencies[7] = "~/UserControls/Map/MapControl.ascx";
                dependencies[8] = "~/UserControls/IconSelecterPopUp.ascx.cs";
                dependencies[9] = "~/UserControls/Config/DateTimeControl.ascx.cs";
                dependencies[10] = "~/UserControls/Config/ConfigRowCustomParameterControl.ascx";
                dependencies[11] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx.cs";
                dependencies[12] = "~/MasterPages/Config.master.cs";
                dependencies[13] = "~/UserControls/Map/MapMeteoControl.ascx";
                dependencies[14] = "~/UserControls/Config/ConfigTabCommonControl.ascx";
                dependencies[15] = "~/UserControls/Config/DateTimeControl.ascx";
                dependencies[16] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[17] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[18] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx.cs";
                dependencies[19] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[20] = "~/UserControls/Config/ConfigTabPrgControl.ascx.cs";
                dependencies[21] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx.cs";
                dependencies[22] = "~/UserControls/Config/ConfigTabPrgControl.ascx";
                dependencies[23] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx";
                dependencies[24] = "~/UserControls/Config/ConfigRowCustomParametersControl.ascx";
                dependencies[25] = "~/UserControls/Map/MapControl.ascx.cs";
                dependencies[26] = "~/UserControls/IconSelecter.ascx";
                dependencies[27] = "~/UserControls/Config/IconChooserControl.ascx.cs";
                dependencies[28] = "~/UserControls/Map/MapSmallControl.ascx.cs";
                dependencies[29] = "~/UserControls/Button.ascx.cs";
                dependencies[30] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx";
                dependencies[31] = "~/UserControls/BootstrapButton.ascx.cs";
                dependencies[32] = "~/UserControls/Config/IntegerControl.ascx.cs";
                dependencies[33] = "~/UserControls/Map/MapCelloControl.ascx.cs";
                dependencies[34] = "~/UserControls/Map/MapSwitchControl.ascx.cs";
                dependencies[35] = "~/UserControls/Map/MapStandardControl.ascx";
                dependencies[36] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[37] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[38] = "~/UserControls/Config/BoolControl.ascx";
                dependencies[39] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx";
                dependencies[40] = "~/UserControls/Config/ConfigRowAddressControl.ascx.cs";
                dependencies[41] = "~/UserControls/Config/ApplicationStartStopControl.ascx.cs";
                dependencies[42] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[43] = "~/UserControls/Config/ConfigSubRowControl.ascx.cs";
                dependencies[44] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                dependencies[45] = "~/UserControls/Config/ConfigRowAddressControl.ascx";
                dependencies[46] = "~/UserControls/Config/BoolControl.ascx.cs";
                dependencies[47] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx.cs";
                dependencies[48] = "~/UserControls/Map/MapSmallControl.ascx";
                dependencies[49] = "~/UserControls/Config/ConfigTabCommonControl.ascx.cs";
                dependencies[50] = "~/UserControls/Button.ascx";
                dependencies[51] = "~/UserControls/Config/ColorControl.ascx";
                dependencies[52] = "~/UserControls/Map/MapMeteoControl.ascx.cs";
                dependencies[53] = "~/UserControls/Config/PrgEditControl.ascx";
                dependencies[54] = "~/UserControls/RoomAssign.ascx.cs";
                dependencies[55] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx";
                dependencies[56] = "~/UserControls/Config/ConfigRowCustomParametersControl.ascx.cs";
                dependencies[57] = "~/UserControls/Config/IntegerControl.ascx";
                dependencies[58] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx.cs";
                dependencies[59] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx.cs";
                dependencies[60] = "~/UserControls/Map/MapCelloControl.ascx";
                dependencies[61] = "~/UserControls/Config/ConfigRowCustomParameterControl.ascx.cs";
                dependencies[62] = "~/UserControls/Config/IconChooserControl.ascx";
                dependencies[63] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx";
                dependencies[64] = "~/UserControls/RoomAssign.ascx";
                dependencies[65] = "~/Panels/Computer/Assistants/SetReader/ConfigReader.aspx";
                dependencies[66] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx";
                dependencies[67] = "~/UserControls/IconSelecter.ascx.cs";
                dependencies[68] = "~/MasterPages/Config.master";
                dependencies[69] = "~/UserControls/Map/MapDirectorControl.ascx";
                dependencies[70] = "~/UserControls/IconSelecterPopUp.ascx";
                dependencies[71] = "~/UserControls/Map/MapStandardControl.ascx.cs";
                // Converts the virtual paths into the object form that AddWrappedFileDependencies
                // takes in FrameworkInitialize. The flag is set on the next line, after the store,
                // so the list is in place before later constructions skip this block.
                ASP.panels_computer_assistants_setreader_configreader_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                ASP.panels_computer_assistants_setreader_configreader_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the common tab. It takes an instance from the application's WebObjectActivator
        /// service provider when one is configured and otherwise calls the constructor directly;
        /// every builder below starts the same way. The direct cast means a provider returning
        /// another type throws InvalidCastException. Afterwards it stores the control, binds it to
        /// the page, gives it its ID and sets the two start/stop display flags to false and true.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcommoncontrol_ascx @__BuildControlConfigTabCommon() {
            global::ASP.usercontrols_config_configtabcommoncontrol_ascx @__ctrl;
            // Read once into a local only for the null test; with no activator configured, the
            // builder constructs the control itself.
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configtabcommoncontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcommoncontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcommoncontrol_ascx();
            }
            // Stored in the inherited field before anything else, so base-class code later in the
            // lifecycle reaches this same instance.
            this.ConfigTabCommon = @__ctrl;
            // Binds the user control to this page before its ID and properties are assigned.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabCommon";
            @__ctrl.ShowHouseBaseManagerStartStop = false;
            @__ctrl.ShowAccAndSecStartStop = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the custom-parameters row that heads the reader tab. Only its ID and
        /// ShowInfoIfNoCustomParamsExist (true) are set here, so every other setting keeps the
        /// control's defaults.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcustomparameterscontrol_ascx @__BuildControlConfigRowCustomParameters() {
            global::ASP.usercontrols_config_configrowcustomparameterscontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configrowcustomparameterscontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcustomparameterscontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcustomparameterscontrol_ascx();
            }
            this.ConfigRowCustomParameters = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowCustomParameters";
            @__ctrl.ShowInfoIfNoCustomParamsExist = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the label inside the sync description panel. It gets no text here, so anything it
        /// shows must be assigned through the inherited ConfigRowSyncDescriptionLabel field.
        /// ApplyStyleSheetSkin applies any theme skin for Label before the ID is set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlConfigRowSyncDescriptionLabel() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.ConfigRowSyncDescriptionLabel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ConfigRowSyncDescriptionLabel";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the panel that wraps ConfigRowSyncDescriptionLabel and floats left in an
        /// extra-small font through an inline style attribute. Children go in through
        /// IParserAccessor in render order: whitespace literal, label, whitespace literal. The
        /// label therefore renders alone inside the panel's div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlConfigRowSyncDescription() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Panel)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.ConfigRowSyncDescription = @__ctrl;
            // Links the panel to this page so resources and expressions used inside it resolve
            // against the page.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ConfigRowSyncDescription";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "float: left; font-size: x-small");
            System.Web.UI.IParserAccessor @__parser = (System.Web.UI.IParserAccessor)(@__ctrl);
            // Line breaks and indentation from the markup become literal controls, so they appear
            // in the rendered HTML between tags.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigRowSyncDescriptionLabel();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the manual synchronize button at 150 by 40 with text size "13" and wires its
        /// Click to the inherited ButtonSyncClicked. Width and Height are plain integers on this
        /// button control, unlike the Unit used for the text box width further down.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSync() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_button_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonSync = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonSync";
            @__ctrl.Width = 150;
            @__ctrl.Height = 40;
            @__ctrl.TextSize = "13";
            // The caption is read from the global resource class Resource under
            // CONFIG_READER_MANUAL_SYNCHRONIZE for the current UI culture. If the key yields null,
            // Convert.ToString returns an empty string, so the button shows no text and nothing
            // throws.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_READER_MANUAL_SYNCHRONIZE"), System.Globalization.CultureInfo.CurrentCulture);
            // Subscribing while the tree is being built attaches the handler before postback
            // events are raised for the same request.
            @__ctrl.Click += new System.EventHandler(this.ButtonSyncClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates an unnamed right-floating div holding ButtonSync. This HtmlGenericControl is
        /// created with new and given no ID or field, so it bypasses the service provider and code
        /// reaches it only by walking the control tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control4() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "float: right");
            System.Web.UI.IParserAccessor @__parser = (System.Web.UI.IParserAccessor)(@__ctrl);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            // The local is typed as UserControls_Button; the ASP.usercontrols_button_ascx instance
            // returned by the builder derives from it, which is what lets the assignment compile.
            global::UserControls_Button @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonSync();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Template method for the ConfigRowSyncType row's Content. Whenever the row instantiates
        /// its template, it passes the container here. This adds the left-floating description
        /// panel, then the right-floating sync-button div, with whitespace literals between them.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigRowSyncDescription();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Builds the synchronize row. Content is assigned before InitializeAsUserControl, so the
        /// template holding the description and sync button is in place when the row initializes.
        /// The row's title comes from CONFIG_READER_SYNCHRONIZE.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowSyncType() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configrowcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSyncType = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSyncType";
            // An empty string rather than null is assigned, so the subtitle property holds a blank
            // value.
            @__ctrl.Subtitle = "";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_READER_SYNCHRONIZE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the status label, shown in Courier New at small size. It starts with no text, so
        /// the status displayed is whatever is written through the inherited LabelStatus field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelStatus() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelStatus = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelStatus";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "font-family: Courier New; font-size: small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the refresh button, shown as the symbol "tmi-refresh" with a tooltip from
        /// BUTTON_UPDATE, and wires its Click to the inherited ButtonUpdateStatusClicked.
        /// __BuildControl__control6 places it inside UpdatePanelStatus, next to the status label it
        /// sits beside on screen.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonUpdate() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_button_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonUpdate = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonUpdate";
            @__ctrl.Symbol = "tmi-refresh";
            @__ctrl.Tooltip = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_UPDATE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonUpdateStatusClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of UpdatePanelStatus. It renders the status label in a left-floating
        /// div and the update button in a right-floating div, and the div tags travel as literal
        /// text around the two server controls.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control6(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // These divs are plain markup inside a literal, not server controls, so no code can
            // reach or restyle them.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                <div style=\"float: left\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControlLabelStatus();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div style=\"float: right\">\r\n                                    "));
            global::UserControls_Button @__ctrl2;
            @__ctrl2 = this.@__BuildControlButtonUpdate();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                            "));
        }
        
        /// <summary>
        /// Builds the partial-update region around the status label and update button, with
        /// __BuildControl__control6 as its ContentTemplate. An UpdatePanel needs a ScriptManager on
        /// the page, and this class does not add one itself.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControlUpdatePanelStatus() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.UpdatePanel)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelStatus = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));
            @__ctrl.ID = "UpdatePanelStatus";
            // Conditional means the panel re-renders on an asynchronous postback only when one of
            // its triggers fires or Update is called, not on every async postback of the page.
            // With the default ChildrenAsTriggers, postbacks from controls in its template count
            // as triggers.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template for the ConfigRowSyncStatus row; it wraps UpdatePanelStatus in a plain div so
        /// the panel sits on its own block.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        "));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.@__BuildControlUpdatePanelStatus();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Builds the status row, titled from CONFIG_READER_STATUS with an empty subtitle. Like the
        /// other rows, it receives its Content before InitializeAsUserControl.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowSyncStatus() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configrowcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSyncStatus = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSyncStatus";
            @__ctrl.Subtitle = "";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_READER_STATUS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a button showing the symbol "tmi-settings" in blue with an empty tooltip and
        /// wires its Click to the inherited ButtonJumpToPersons_OnClick. Like ButtonUpdate, it sets
        /// no text, width or height, so those keep the button control's defaults.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonJumpToPersons() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_button_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonJumpToPersons = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonJumpToPersons";
            @__ctrl.Symbol = "tmi-settings";
            @__ctrl.SymbolColor = "Blue";
            @__ctrl.Tooltip = "";
            @__ctrl.Click += new System.EventHandler(this.ButtonJumpToPersons_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template for ConfigRow1: an outer div holding a right-floating div with
        /// ButtonJumpToPersons.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control7(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        <div style=\"float: right\">\r\n                            "));
            global::UserControls_Button @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonJumpToPersons();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Builds the persons row. Both its title and its subtitle come from resources,
        /// CONFIG_READER_REDIRECT_TO_PERSONS and CONFIG_READER_REDIRECT_TO_PERSONS_DESC, making it
        /// the only row in the reader tab whose subtitle is not set to an empty string.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRow1() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configrowcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRow1 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control7));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRow1";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_READER_REDIRECT_TO_PERSONS"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_READER_REDIRECT_TO_PERSONS_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the reader tab, in this order: custom parameters, synchronize row, status row,
        /// persons row. Changing the order of these AddParsedSubObject calls changes the order of
        /// the rows on screen.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            // Locals here are typed by the controls' base classes, such as
            // UserControls_Config_ConfigRowControl, which the ASP-namespace types returned by the
            // builders derive from.
            global::UserControls_Config_ConfigRowCustomParametersControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigRowCustomParameters();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::UserControls_Config_ConfigRowControl @__ctrl2;
            @__ctrl2 = this.@__BuildControlConfigRowSyncType();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::UserControls_Config_ConfigRowControl @__ctrl3;
            @__ctrl3 = this.@__BuildControlConfigRowSyncStatus();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::UserControls_Config_ConfigRowControl @__ctrl4;
            @__ctrl4 = this.@__BuildControlConfigRow1();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Builds the reader tab, with its heading from CONFIG_READER_TAB and
        /// __BuildControl__control2 as its body. As with the rows, Content is set before the tab
        /// initializes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabReader() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configtabcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabReader = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabReader";
            @__ctrl.Tab = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_READER_TAB"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an empty placeholder at the top of the keys tab. It renders no markup of its own,
        /// so only controls added through the inherited PlaceHolderKeys field show up here, above
        /// the new-key row. This class does not re-add such controls, so they exist only on
        /// requests where something adds them again.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderKeys() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.PlaceHolder)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderKeys = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderKeys";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the text box for the new key. Unit(200D, Pixel) renders as a width of 200px. Its
        /// posted text arrives in the form collection, which falls under the request validation
        /// switched on in FrameworkInitialize.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxNewKey() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxNewKey = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxNewKey";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the red label under the text box inside a 5-pixel padded div. It starts empty, so
        /// it shows nothing until text is assigned through the inherited LabelError field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelError() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelError = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelError";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "color: red");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the create button at 150 by 40, with a caption from BUTTON_CREATE and its Click
        /// wired to the inherited ButtonNewKeyClicked. Unlike ButtonSync, it sets no TextSize, so
        /// that keeps the control's default.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonNewKey() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_button_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonNewKey = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonNewKey";
            @__ctrl.Width = 150;
            @__ctrl.Height = 40;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_CREATE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonNewKeyClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Right-floating div for ButtonNewKey, built the same way as __BuildControl__control4:
        /// created with new, with no ID and no field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control10() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "float: right");
            System.Web.UI.IParserAccessor @__parser = (System.Web.UI.IParserAccessor)(@__ctrl);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            global::UserControls_Button @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonNewKey();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a standard Button that display: none hides while it is still rendered into the
        /// form, so it can still post back. Its Click goes to the inherited
        /// ButtonRefreshKeysClicked. Since a user cannot see it to click it, that handler runs only
        /// when something else submits this button, for example script on the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlButtonRefreshKeys() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Button)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.ButtonRefreshKeys = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ButtonRefreshKeys";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            @__ctrl.Click += new System.EventHandler(this.ButtonRefreshKeysClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template for the new-key row. It places a bold left-floating block holding the text box
        /// with the error label beneath it, the create-button div on the right, and, after the
        /// wrapping div closes, the hidden refresh button. Tags opened in one literal are closed in
        /// a later one, so edits must keep the div tags balanced across the split strings.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control9(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        <div style=\"float: left; font-weight: bold\">\r\n                            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlTextBoxNewKey();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"padding: 5px\">\r\n                                "));
            global::System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.@__BuildControlLabelError();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n                        </div>\r\n                        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control10();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    "));
            global::System.Web.UI.WebControls.Button @__ctrl4;
            @__ctrl4 = this.@__BuildControlButtonRefreshKeys();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Builds the new-key row, titled from CONFIG_READER_NEW_KEY with an empty subtitle,
        /// holding the form built by __BuildControl__control9.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowNewKey() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configrowcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowNewKey = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control9));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowNewKey";
            @__ctrl.Subtitle = "";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_READER_NEW_KEY"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of the keys tab: the placeholder first, then the new-key row, so controls added to
        /// PlaceHolderKeys render above the entry form.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control8(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            @__ctrl1 = this.@__BuildControlPlaceHolderKeys();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::UserControls_Config_ConfigRowControl @__ctrl2;
            @__ctrl2 = this.@__BuildControlConfigRowNewKey();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Builds the keys tab, with its heading from CONFIG_READER_KEY_TAB and
        /// __BuildControl__control8 as its content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabKeys() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configtabcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabKeys = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control8));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabKeys";
            @__ctrl.Tab = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_READER_KEY_TAB"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the visualisation tab with only its ID set. Unlike the reader and keys tabs, it
        /// receives no template or heading from this page, so everything it shows comes from the
        /// control itself and from code using the inherited ConfigTabVisu field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx @__BuildControlConfigTabVisu() {
            global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx();
            }
            this.ConfigTabVisu = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabVisu";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the ConfigTabPrg tab the same way as the visualisation tab: obtain or construct
        /// it, store the field, bind it to the page and set the ID, with no further properties.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabprgcontrol_ascx @__BuildControlConfigTabPrg() {
            global::ASP.usercontrols_config_configtabprgcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configtabprgcontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabprgcontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabprgcontrol_ascx();
            }
            this.ConfigTabPrg = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabPrg";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the ConfigTabInterface tab in the same minimal way; all of its content and
        /// behaviour belong to the control and to code using the inherited field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabinterfacecontrol_ascx @__BuildControlConfigTabInterface() {
            global::ASP.usercontrols_config_configtabinterfacecontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configtabinterfacecontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabinterfacecontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabinterfacecontrol_ascx();
            }
            this.ConfigTabInterface = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabInterface";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the function description tab, the last of the seven added to the page content,
        /// again with nothing but its ID set here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__BuildControlConfigTabFunctionDesc() {
            global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx();
            }
            this.ConfigTabFunctionDesc = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabFunctionDesc";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the master page's ContentPlaceHolder with seven tabs in fixed order: common,
        /// reader, keys, visualisation, program, interface and function description. Each builder
        /// call assigns a fresh control to its inherited field, so if this template were
        /// instantiated again the fields would point to the newer set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlMainContent2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::UserControls_Config_ConfigTabCommon @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigTabCommon();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::UserControls_Config_ConfigTabControl @__ctrl2;
            @__ctrl2 = this.@__BuildControlConfigTabReader();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::UserControls_Config_ConfigTabControl @__ctrl3;
            @__ctrl3 = this.@__BuildControlConfigTabKeys();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::UserControls_Config_ConfigTabVisualisation @__ctrl4;
            @__ctrl4 = this.@__BuildControlConfigTabVisu();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::UserControls_Config_ConfigTabPrg @__ctrl5;
            @__ctrl5 = this.@__BuildControlConfigTabPrg();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::UserControls_Config_ConfigTabInterface @__ctrl6;
            @__ctrl6 = this.@__BuildControlConfigTabInterface();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::UserControls_Config_ConfigTabFunctionDescriptionControl @__ctrl7;
            @__ctrl7 = this.@__BuildControlConfigTabFunctionDesc();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// Sets the master page, applies the culture and registers the content template, in that
        /// order. The localized titles and captions are read only when the template is instantiated
        /// later, so they come out in the culture InitializeCulture sets here. The name
        /// "ContentPlaceHolder" must match a ContentPlaceHolder ID in Config.master, otherwise
        /// ASP.NET raises an error when the master page is applied.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_setreader_configreader_aspx @__ctrl) {
            // This runs during FrameworkInitialize, before PreInit has finished, which is the
            // latest point at which ASP.NET accepts a MasterPageFile setting.
            @__ctrl.MasterPageFile = "~/MasterPages/Config.master";
            this.InitializeCulture();
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlMainContent2)));
        }
        
        /// <summary>
        /// Called by the page framework before the lifecycle events. Order matters: base
        /// initialization, then the control tree and master page, then the shared file
        /// dependencies, and last Request.ValidateInput. That call marks Form, QueryString and
        /// Cookies so that later reads throw HttpRequestValidationException when a value looks like
        /// markup or script.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            // Every instance passes through the constructor first, so by this point the static
            // list has been built and can be attached.
            this.AddWrappedFileDependencies(ASP.panels_computer_assistants_setreader_configreader_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed number for this page type rather than a per-instance hash. ASP.NET mixes
        /// it into view state integrity checks, so it has to stay the same across instances and
        /// across servers that exchange view state.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return -1513591130;
        }
        
        /// <summary>
        /// IHttpHandler entry point. It forwards to Page.ProcessRequest, which runs the whole page
        /// lifecycle for the request, including FrameworkInitialize above.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
