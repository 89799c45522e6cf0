/*
 * Builds the server-control tree of a settings tab and wires its buttons to click handlers
 * inherited from UserControls_Config_ConfigTabCommon. FrameworkInitialize calls
 * __BuildControlTree, which adds one tab control. That tab's Content template,
 * __BuildControl__control2, adds eighteen titled config rows and a references popup. Most rows
 * carry a Content template of their own, so their inner controls are built only when the row
 * instantiates that template. Most builders get their instance from
 * WebObjectActivatorStandIn.WebObjectActivator when it is non-null, then store it in an inherited
 * field. One string resource is read once and shared by all instances through a static field.
 */
namespace ASP {
    using System;
    
    
    /// <summary>
    ///usercontrols_config_configtabcommoncontrol_ascx 的包装类。
    ///</summary>
    public class usercontrols_config_configtabcommoncontrol_ascx : global::UserControls_Config_ConfigTabCommon {
        
        /// <summary>
        /// Becomes true after the first constructor call has loaded __stringResource. Later
        /// instances skip ReadStringResource and reuse the cached value.
        /// </summary>
        private static bool __initialized;
        
        /// <summary>
        /// Holds the string resource returned by ReadStringResource. It is static, so every
        /// instance of this control in the application domain shares it, and FrameworkInitialize
        /// hands it to SetStringResourcePointer.
        /// </summary>
        private static object __stringResource;
        
        /// <summary>
        /// Sets the app-relative path of the control's markup before anything else runs. The "~/"
        /// image path set in __BuildControlAniamtedLoading resolves against the application root.
        /// The shared string resource is loaded here only on the first construction.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_config_configtabcommoncontrol_ascx() {
            // Sets the virtual path up front so ReadStringResource and later URL resolution know
            // which markup file this instance stands for.
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigTabCommonControl.ascx";
            // Checks the static flag so only the first instance pays for the read. The value is
            // stored before the flag is set, so a true flag always comes with a filled
            // __stringResource.
            if ((global::ASP.usercontrols_config_configtabcommoncontrol_ascx.__initialized == false)) {
                global::ASP.usercontrols_config_configtabcommoncontrol_ascx.__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_config_configtabcommoncontrol_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the Literal that shows the node name inside the name row. It is called only from
        /// __BuildControl__control3, so the inherited LiteralNodeName field stays null until the
        /// name row instantiates its Content template. Code that writes the name before that point
        /// gets a null reference.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Literal __BuildControlLiteralNodeName() {
            global::System.Web.UI.WebControls.Literal @__ctrl;
            // This activator pattern repeats in most builders below. If
            // WebObjectActivatorStandIn.WebObjectActivator is set, the control comes from its
            // GetService for the exact control type. Otherwise the builder constructs it with new.
            // The cast to IServiceProvider only serves the null test.
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Literal();
            }
            // Publishes the control through the inherited field before the ID and other properties
            // are set. Code in the base class reaches it by that field, not by FindControl.
            this.LiteralNodeName = @__ctrl;
            // A plain server control has no InitializeAsUserControl call, so TemplateControl is
            // set to this control. This links the Literal to the template control that owns it.
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "LiteralNodeName";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the rename button as a nested button user control and subscribes
        /// ButtonRenameNodeClicked. Because __BuildControl__control4 calls it from the
        /// UpdatePanelRename template, a click posts back asynchronously through that panel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonRenameNode() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonRenameNode = @__ctrl;
            // Nested user controls are initialized against the hosting Page before their ID and
            // properties are assigned. The order matches the other user-control builders in this
            // class.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonRenameNode";
            @__ctrl.Width = 150;
            @__ctrl.Height = 40;
            // Looks up BUTTON_RENAME in the global "Resource" resource class for the current UI
            // culture. If the key is missing, GetGlobalResourceObject yields null, and
            // Convert.ToString(null, culture) turns that into an empty string, so the button shows
            // no text instead of throwing.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_RENAME"), System.Globalization.CultureInfo.CurrentCulture);
            // Handlers are attached to the button's Click event at build time. If this line were
            // removed, the button would still post back, but no rename code would run.
            @__ctrl.Click += new System.EventHandler(this.ButtonRenameNodeClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of UpdatePanelRename. It writes surrounding whitespace literals and the
        /// rename button into the container it is given. It runs when the UpdatePanel instantiates
        /// its ContentTemplate, not when this class is constructed.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control4(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // LiteralControl fragments keep the markup's original whitespace between controls.
            // Removing them changes only the rendered spacing, not behaviour.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlButtonRenameNode();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the UpdatePanel around the rename button. UpdateMode is not set here, so it
        /// keeps the UpdatePanel default. Unlike most panels built here, it gets no TemplateControl
        /// assignment.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelRename() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelRename = @__ctrl;
            // Wraps __BuildControl__control4 in a CompiledTemplateBuilder. The panel calls the
            // delegate when it builds its content, which is the point where ButtonRenameNode is
            // assigned.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control4));
            @__ctrl.ID = "UpdatePanelRename";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the right-floating div that holds the rename panel. It is built with a fixed
        /// "div" tag and always with new, never through the activator. Its ID lets the base class
        /// reach it through the DivButtonRenameNode field, for example to show or hide the rename
        /// action.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonRenameNode() {
            // HtmlGenericControl needs its tag name in the constructor, which is why this builder
            // does not go through the activator.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonRenameNode = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivButtonRenameNode";
            // Adds an inline style attribute. It lines the rename panel up on the right, opposite
            // the bold name on the left.
            @__ctrl.Attributes.Add("style", "float:right");
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControlUpdatePanelRename();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the name row. It emits an outer div, a bold left-floating div around
        /// LiteralNodeName, then the right-floating rename div. Closing markup is split across
        /// literals on either side of the child controls, so the literals must stay paired with the
        /// controls between them.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // The C# string concatenation only wraps a long literal. The emitted markup is one
            // continuous fragment that opens the wrapper and the bold name cell.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div>\r\n                    <div style=\"float:left;fon" +
                        "t-weight:bold\">"));
            global::System.Web.UI.WebControls.Literal @__ctrl1;
            @__ctrl1 = this.__BuildControlLiteralNodeName();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("</div>\r\n                    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.__BuildControlDivButtonRenameNode();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// Creates the config row that titles and hosts the node name and rename button. Its
        /// Content is __BuildControl__control3, so LiteralNodeName, DivButtonRenameNode,
        /// UpdatePanelRename and ButtonRenameNode come into existence only when this row
        /// instantiates that template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowName() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowName = @__ctrl;
            // Content is assigned before InitializeAsUserControl. The row therefore holds its
            // template before it is initialized against the Page.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            // Initializes the nested row user control against the host Page so its lifecycle is
            // driven by that page.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowName";
            // Title comes from CONFIG_NAME in the "Resource" global resources. A missing key gives
            // an empty title rather than an exception.
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_NAME"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the description TextBox inside the description row, 400 pixels wide. It is
        /// reached through the inherited TextBoxDescription field once that row instantiates
        /// __BuildControl__control5.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxDescription() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxDescription = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The page theme's stylesheet skin is applied before ID and Width. The explicit
            // 400-pixel width set after it wins over any width the skin supplies.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxDescription";
            // Unit(400D, Pixel) renders as a 400px width. The D suffix makes the literal a double,
            // as the Unit constructor expects.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the description row. It contains only whitespace and
        /// TextBoxDescription.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control5(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxDescription();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the config row titled from DESCRIPTION and gives it __BuildControl__control5 as
        /// content. This is the only path by which TextBoxDescription is built.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDescription() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDescription = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control5));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDescription";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "DESCRIPTION"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the single-selection ListBox used to choose a map. Rows = 1 renders a select
        /// element with size 1, which browsers show as a one-line drop-down list. No items are
        /// added here, so the list is empty until other code fills it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxMap() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxMap = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMap";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            // With one visible row, only the selected entry shows. A larger value would render a
            // scrolling list box instead.
            @__ctrl.Rows = 1;
            // Single mode lets only one entry be selected at a time, so reading SelectedItem or
            // SelectedValue gives at most one value.
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the "move to" sub-row. It wraps ListBoxMap in whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control7(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.__BuildControlListBoxMap();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the sub-row that titles the map list with CONFIG_COMMON_MAP_MOVE_TO and hosts
        /// __BuildControl__control7. ListBoxMap exists only after this sub-row instantiates that
        /// template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowMap() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowMap = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control7));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowMap";
            // IsLastSubRow is set to true here and also on the next sub-row, even though two
            // sub-rows share the map row. How the sub-row control uses this flag is decided inside
            // that control.
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_MAP_MOVE_TO"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the yes/no toggle that sits under the "move others" sub-row. The on and off
        /// captions come from BUTTON_YES and BUTTON_NO, and each state gets a width of 100.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlBoolMapMoveOthers() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolMapMoveOthers = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolMapMoveOthers";
            // OnWidth and OffWidth are both 100. The two states therefore take the same width, and
            // switching captions does not shift the layout.
            @__ctrl.OnWidth = 100;
            @__ctrl.OffWidth = 100;
            @__ctrl.OnText = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_YES"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_NO"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the "move others" sub-row. It holds only BoolMapMoveOthers between
        /// whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control8(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlBoolMapMoveOthers();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the second sub-row of the map row. It holds the move-others toggle, with both a
        /// title and a subtitle from global resources.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowMoveOthers() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowMoveOthers = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control8));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowMoveOthers";
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_MAP_MOVE_OTHERS"), System.Globalization.CultureInfo.CurrentCulture);
            // The subtitle key is the title key with _DESC appended. A missing resource gives an
            // empty subtitle.
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_MAP_MOVE_OTHERS_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the map row. It adds ConfigSubRowMap and then
        /// ConfigSubRowMoveOthers, so the list renders above the toggle. Swapping the two calls
        /// reorders them on screen.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control6(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigSubRowMap();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControlConfigSubRowMoveOthers();
            __parser.AddParsedSubObject(@__ctrl2);
            // Trailing whitespace literal only. It carries no controls.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                \r\n            \r\n            "));
        }
        
        /// <summary>
        /// Creates the row titled from BUILDING_SECTION. Its content template
        /// __BuildControl__control6 builds both map sub-rows, so every map-related field stays null
        /// until this row instantiates its Content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMap() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowMap = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control6));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowMap";
            // The row title uses BUILDING_SECTION, while the sub-rows use CONFIG_COMMON_MAP_*
            // keys. Each piece of text has to be changed under its own key.
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUILDING_SECTION"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the room-assignment user control and stores it in RoomSetup. No properties
        /// beyond ID are set, so all of its behaviour comes from that control's own defaults.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_roomassign_ascx __BuildControlRoomSetup() {
            global::ASP.usercontrols_roomassign_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_roomassign_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_roomassign_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_roomassign_ascx();
            }
            this.RoomSetup = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "RoomSetup";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the room row. It places RoomSetup in a div floated right with a
        /// 50-pixel right margin.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control9(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // The div has an empty class attribute, so only its inline style affects layout.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <div class=\"\" style=\"float: right; margin-right: 50px\">\r\n                "));
            global::ASP.usercontrols_roomassign_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlRoomSetup();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        "));
        }
        
        /// <summary>
        /// Creates the row titled from ROOM and hosts __BuildControl__control9 as its content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowRoom() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowRoom = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control9));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowRoom";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "ROOM"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates an ASP.NET AJAX Timer inside the firmware UpdatePanel. Each tick posts back
        /// asynchronously. Because the timer sits inside UpdatePanelFirmware, that Conditional
        /// panel refreshes on each tick. No Tick handler is attached here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.Timer __BuildControlAutoPostBack() {
            global::System.Web.UI.Timer @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.Timer)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.Timer))));
            }
            else {
                @__ctrl = new global::System.Web.UI.Timer();
            }
            this.AutoPostBack = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "AutoPostBack";
            // Interval is in milliseconds: 20000 ms means a tick every 20 seconds, as long as the
            // timer is enabled.
            @__ctrl.Interval = 20000;
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the first firmware status label, left-floated above the loading indicator. It
        /// has no text here, so its text comes from code elsewhere.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelStatusFirmware() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelStatusFirmware = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelStatusFirmware";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the animated loading image shown next to the firmware status. The field keeps
        /// the spelling AniamtedLoading, so code that refers to it must use that exact name.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlImage __BuildControlAniamtedLoading() {
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlImage)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlImage))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlImage();
            }
            this.AniamtedLoading = @__ctrl;
            @__ctrl.ID = "AniamtedLoading";
            // Alt is an empty string, so screen readers skip the image.
            @__ctrl.Alt = "";
            // The "~/" prefix resolves to the application root when the image renders, using the
            // path set in the constructor.
            @__ctrl.Src = "~/Theme/Symbols/loading_animated.gif";
            // Fixes the image at 20 by 20 pixels with opacity 0.3, so it shows as a faint spinner.
            @__ctrl.Attributes.Add("style", "width:20px;height:20px;opacity:0.3");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the left-floating div that holds the loading image. It is constructed directly
        /// because an HtmlGenericControl needs its tag name. Through the DivUpdatingFirmware field,
        /// code can show or hide the whole indicator as one unit.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivUpdatingFirmware() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivUpdatingFirmware = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivUpdatingFirmware";
            @__ctrl.Attributes.Add("style", "float:left");
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                "));
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl1;
            @__ctrl1 = this.__BuildControlAniamtedLoading();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the second firmware status label, placed after the loading div. It has no
        /// initial text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelStatusFirmware2() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelStatusFirmware2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelStatusFirmware2";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the green firmware update button, 200 wide and 40 high, and subscribes
        /// ButtonUpdateFirmwareClicked. It lives in the Conditional UpdatePanelFirmware, so a click
        /// causes an async postback that refreshes that panel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonUpdateFirmware() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonUpdateFirmware = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonUpdateFirmware";
            // Color is a string that the button user control reads. "Green" here and "Red" on the
            // cancel and delete buttons must match names that control understands.
            @__ctrl.Color = "Green";
            @__ctrl.Width = 200;
            @__ctrl.Height = 40;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DEVICE_FIRMWARE_BUTTON_UPDATE"), System.Globalization.CultureInfo.CurrentCulture);
            // Without this subscription, a click would post back but start no firmware update.
            @__ctrl.Click += new System.EventHandler(this.ButtonUpdateFirmwareClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the red cancel button next to the update button. It is narrower at 120 wide, 40
        /// high, and raises ButtonCancelFirmwareClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonCancelFirmware() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonCancelFirmware = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonCancelFirmware";
            @__ctrl.Color = "Red";
            @__ctrl.Width = 120;
            @__ctrl.Height = 40;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_CANCEL"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonCancelFirmwareClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of UpdatePanelFirmware. Its order is: the Timer, a left column with the
        /// first label, the loading div and the second label, then a right column with the update
        /// and cancel buttons. All six controls sit inside the panel, so any of them posting back
        /// refreshes it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control11(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.Timer @__ctrl1;
            // The Timer is added first, but it renders no visible output, so its position does not
            // affect layout.
            @__ctrl1 = this.__BuildControlAutoPostBack();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        <div style=\"float:left" +
                        "\">\r\n                            "));
            global::System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.__BuildControlLabelStatusFirmware();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <br/><br/>\r\n                            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            @__ctrl3 = this.__BuildControlDivUpdatingFirmware();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            global::System.Web.UI.WebControls.Label @__ctrl4;
            @__ctrl4 = this.__BuildControlLabelStatusFirmware2();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <br/><br/>\r\n                        </div>\r\n   " +
                        "                     <div style=\"float:right\">\r\n                            "));
            global::ASP.usercontrols_button_ascx @__ctrl5;
            @__ctrl5 = this.__BuildControlButtonUpdateFirmware();
            __parser.AddParsedSubObject(@__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            global::ASP.usercontrols_button_ascx @__ctrl6;
            @__ctrl6 = this.__BuildControlButtonCancelFirmware();
            __parser.AddParsedSubObject(@__ctrl6);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    </div>\r\n\r\n          " +
                        "          "));
        }
        
        /// <summary>
        /// Creates the firmware UpdatePanel around __BuildControl__control11 and sets its
        /// UpdateMode to Conditional.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelFirmware() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelFirmware = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control11));
            @__ctrl.ID = "UpdatePanelFirmware";
            // Conditional means this panel re-renders only when something inside it posts back,
            // such as the timer or its buttons, or when server code calls its Update method. A
            // postback from any other panel on the page leaves the firmware area unchanged.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the firmware row. It holds only UpdatePanelFirmware, so the panel is
        /// built when that row instantiates this template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control10(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControlUpdatePanelFirmware();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the firmware row. Its title comes from CONFIG_DEVICE_FIRMWARE_TITLE and its
        /// subtitle is set to empty.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowFirmware() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowFirmware = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control10));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowFirmware";
            // Subtitle is set to an empty string explicitly, not left unassigned. The row gets a
            // defined empty value whatever its own default is.
            @__ctrl.Subtitle = "";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DEVICE_FIRMWARE_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the label that explains device replacement. Its text is taken from
        /// CONFIG_DEVICE_REPLACE_DESC at build time.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelDeviceReplacementDesc() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelDeviceReplacementDesc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelDeviceReplacementDesc";
            // The text is resolved once, when the label is built, using the current culture. A
            // later culture change in the same request does not update it.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DEVICE_REPLACE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the label that shows the replacement code under the description. It starts
        /// empty, so the value is set elsewhere through LabelDeviceReplacementCode.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelDeviceReplacementCode() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelDeviceReplacementCode = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelDeviceReplacementCode";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the device replacement row. It puts the description label, two line
        /// breaks, and then the code label inside a left-floated div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control12(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div>\r\n                    <div style=\"float:left" +
                        "\">\r\n                        "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControlLabelDeviceReplacementDesc();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <br/><br/>\r\n                        "));
            global::System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.__BuildControlLabelDeviceReplacementCode();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// Creates the device replacement row. Its title comes from CONFIG_DEVICE_REPLACE_TITLE,
        /// its subtitle is empty, and its content is __BuildControl__control12.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDeviceReplacement() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDeviceReplacement = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control12));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDeviceReplacement";
            @__ctrl.Subtitle = "";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DEVICE_REPLACE_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the activated/deactivated toggle. Its captions come from BUTTON_ACTIVATED and
        /// BUTTON_DEACTIVATED, and each state is 100 wide.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlBoolEnabled() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolEnabled = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolEnabled";
            @__ctrl.OnWidth = 100;
            @__ctrl.OffWidth = 100;
            @__ctrl.OnText = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_ACTIVATED"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_DEACTIVATED"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the activation sub-row. It holds only BoolEnabled.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control14(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlBoolEnabled();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the sub-row that titles the toggle with CONFIG_COMMON_IS_ACTIVATED. It is marked
        /// as the last and only sub-row of its parent row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowDisabled() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowDisabled = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control14));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowDisabled";
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_IS_ACTIVATED"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the activation row. It adds ConfigSubRowDisabled.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control13(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigSubRowDisabled();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the row titled from CONFIG_COMMON_ACTIVATE. It is named ConfigRowDisabled,
        /// though it holds the BoolEnabled toggle. Through the nested templates, BoolEnabled exists
        /// only after this row and its sub-row have both instantiated their content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDisabled() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDisabled = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control13));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDisabled";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_ACTIVATE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_ACTIVATE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates an empty PlaceHolder above the upload area. Since nothing is added here, any
        /// document or tool entries must be added to PlaceHolderDocsAndTools by code.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderDocsAndTools() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderDocsAndTools = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderDocsAndTools";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the file input for documents and tools. Choosing a file runs client script that
        /// clicks the hidden upload button, so the user never has to press a separate button.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.FileUpload __BuildControlDocsAndToolsUpload() {
            global::System.Web.UI.WebControls.FileUpload @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.FileUpload)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.FileUpload))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.FileUpload();
            }
            this.DocsAndToolsUpload = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DocsAndToolsUpload";
            // The onchange script uses jQuery to find every element with the class UploadButton
            // and click it. That class is set on ButtonUploadDocsAndTools. Renaming the CssClass
            // without changing this selector breaks automatic upload.
            @__ctrl.Attributes.Add("onchange", "$(\'.UploadButton\').click();");
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the hidden submit button that receives the upload. Its click is triggered from
        /// the FileUpload's onchange script and handled by ButtonUploadDocsAndToolsClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button __BuildControlButtonUploadDocsAndTools() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.ButtonUploadDocsAndTools = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ButtonUploadDocsAndTools";
            // This class name is what the FileUpload's script uses to find the button. It must
            // match "UploadButton" exactly.
            @__ctrl.CssClass = "UploadButton";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(105D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(25D, System.Web.UI.WebControls.UnitType.Pixel);
            // display:none hides the button while it stays in the DOM, so the script can still
            // click it and submit the form.
            @__ctrl.Attributes.Add("style", "display:none");
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_UPLOAD"), System.Globalization.CultureInfo.CurrentCulture);
            // The server-side Click runs on the full postback caused by the scripted click. That
            // full postback is forced by the PostBackTrigger in __BuildControl__control18.
            @__ctrl.Click += new System.EventHandler(this.ButtonUploadDocsAndToolsClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the upload message label, styled red. It has no text here, so it stays blank
        /// until code sets a message after an upload attempt.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelUploadDocsAndTools() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelUploadDocsAndTools = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelUploadDocsAndTools";
            @__ctrl.Attributes.Add("style", "color:Red");
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of UpdatePanelUploadButton. The order is the FileUpload, the hidden
        /// button, a line break, and the red message label.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control16(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.FileUpload @__ctrl1;
            @__ctrl1 = this.__BuildControlDocsAndToolsUpload();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.Button @__ctrl2;
            @__ctrl2 = this.__BuildControlButtonUploadDocsAndTools();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <br />\r\n                        "));
            global::System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.__BuildControlLabelUploadDocsAndTools();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
        }
        
        /// <summary>
        /// Builds the trigger that makes ButtonUploadDocsAndTools cause a full postback even though
        /// it sits inside an UpdatePanel. An async partial postback does not carry file contents,
        /// so without this trigger the uploaded file would not reach the server.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.PostBackTrigger __BuildControl__control18() {
            global::System.Web.UI.PostBackTrigger @__ctrl = new global::System.Web.UI.PostBackTrigger();
            // ControlID is matched against the button's ID "ButtonUploadDocsAndTools". Renaming
            // the button without changing this string breaks the trigger.
            @__ctrl.ControlID = "ButtonUploadDocsAndTools";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the UpdatePanel's Triggers collection. It currently adds only the single
        /// PostBackTrigger.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control17(global::System.Web.UI.UpdatePanelTriggerCollection __ctrl) {
            global::System.Web.UI.PostBackTrigger @__ctrl1;
            @__ctrl1 = this.__BuildControl__control18();
            __ctrl.Add(@__ctrl1);
        }
        
        /// <summary>
        /// Creates the UpdatePanel that wraps the upload controls and registers its triggers.
        /// Because of the PostBackTrigger, the upload itself is a full postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelUploadButton() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelUploadButton = @__ctrl;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control16));
            @__ctrl.ID = "UpdatePanelUploadButton";
            // Triggers are added right after the ID, while the panel is being built, so they are
            // in place before the page processes the postback.
            this.__BuildControl__control17(@__ctrl.Triggers);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the div with a 20-pixel top margin that spaces the upload panel below the
        /// placeholder. Like the other div builders here, it is created directly because of its tag
        /// name.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivUploadDocsAndTools() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivUploadDocsAndTools = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivUploadDocsAndTools";
            @__ctrl.Attributes.Add("style", "margin-top: 20px");
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControlUpdatePanelUploadButton();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the documents-and-tools row. It adds the placeholder first and the
        /// upload div second, so dynamic entries render above the file input.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control15(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            @__ctrl1 = this.__BuildControlPlaceHolderDocsAndTools();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                \r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.__BuildControlDivUploadDocsAndTools();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
        }
        
        /// <summary>
        /// Creates the row titled from CONFIG_COMMON_DOCUMENTS_AND_TOOLS. Every upload-related
        /// field is built only when this row instantiates __BuildControl__control15.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDocsAndTools() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDocsAndTools = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control15));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDocsAndTools";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_DOCUMENTS_AND_TOOLS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the button that raises ButtonShowHouseBaseBrowserClicked. It is 150 wide and 40
        /// high, and its caption comes from CONFIG_COMMON_DISPLAY_HOUSEBASE_BROWSER.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonShowHouseBaseBrowser() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonShowHouseBaseBrowser = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonShowHouseBaseBrowser";
            @__ctrl.Width = 150;
            @__ctrl.Height = 40;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_DISPLAY_HOUSEBASE_BROWSER"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonShowHouseBaseBrowserClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of UpdatePanelHouseBaseBrowser. It holds only the browser button.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control20(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlButtonShowHouseBaseBrowser();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the UpdatePanel around the browser button with the default update mode, so a
        /// click posts back asynchronously.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelHouseBaseBrowser() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelHouseBaseBrowser = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control20));
            @__ctrl.ID = "UpdatePanelHouseBaseBrowser";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the browser row. It emits an empty left-floated div and a
        /// right-floated div around the UpdatePanel, which pushes the button to the right edge.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control19(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // The empty left div keeps the same two-column markup pattern used by the duplicate
            // and delete rows.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div>\r\n                    <div style=\"float:left\"" +
                        "></div>\r\n                    <div style=\"float:right\">\r\n                    " +
                        "    "));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControlUpdatePanelHouseBaseBrowser();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// Creates the row titled from CONFIG_COMMON_HOUSEBASE_BROWSER and hosts
        /// __BuildControl__control19.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowHouseBaseBrowser() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowHouseBaseBrowser = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control19));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowHouseBaseBrowser";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_HOUSEBASE_BROWSER"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a start/stop control for the application type string "HouseBaseManager". The
        /// same control type is reused for the media server, video server and AccAndSec rows, and
        /// only ApplicationType tells them apart.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_applicationstartstopcontrol_ascx __BuildControlHouseBaseManagerStartStop() {
            global::ASP.usercontrols_config_applicationstartstopcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_applicationstartstopcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_applicationstartstopcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_applicationstartstopcontrol_ascx();
            }
            this.HouseBaseManagerStartStop = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "HouseBaseManagerStartStop";
            // ApplicationType is a plain string read by the start/stop control, so a typo here is
            // not caught when the code compiles.
            @__ctrl.ApplicationType = "HouseBaseManager";
            // Turns off that control's own auto postback. How it refreshes instead is left to the
            // start/stop control.
            @__ctrl.IsAutoPostBackEnabled = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the HouseBaseManager start/stop row. It holds only
        /// HouseBaseManagerStartStop.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control21(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_applicationstartstopcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlHouseBaseManagerStartStop();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the row titled and subtitled from the CONFIG_COMMON_HOUSEBASE_MANAGER keys, with
        /// the matching start/stop control as content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowHouseBaseManagerStartStop() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowHouseBaseManagerStartStop = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control21));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowHouseBaseManagerStartStop";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_HOUSEBASE_MANAGER"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_HOUSEBASE_MANAGER_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the start/stop control for ApplicationType "MediaServer", with auto postback
        /// turned off like its siblings.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_applicationstartstopcontrol_ascx __BuildControlMediaServerStartStop() {
            global::ASP.usercontrols_config_applicationstartstopcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_applicationstartstopcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_applicationstartstopcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_applicationstartstopcontrol_ascx();
            }
            this.MediaServerStartStop = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "MediaServerStartStop";
            @__ctrl.ApplicationType = "MediaServer";
            @__ctrl.IsAutoPostBackEnabled = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the media server row. It holds only MediaServerStartStop.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control22(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_applicationstartstopcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlMediaServerStartStop();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the row titled and subtitled from the CONFIG_COMMON_MEDIA_SERVER keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMediaServerStartStop() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowMediaServerStartStop = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control22));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowMediaServerStartStop";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_MEDIA_SERVER"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_MEDIA_SERVER_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the start/stop control for ApplicationType "VideoServer", with auto postback
        /// turned off.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_applicationstartstopcontrol_ascx __BuildControlVideoServerStartStop() {
            global::ASP.usercontrols_config_applicationstartstopcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_applicationstartstopcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_applicationstartstopcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_applicationstartstopcontrol_ascx();
            }
            this.VideoServerStartStop = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "VideoServerStartStop";
            @__ctrl.ApplicationType = "VideoServer";
            @__ctrl.IsAutoPostBackEnabled = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the video server row. It holds only VideoServerStartStop.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control23(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_applicationstartstopcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlVideoServerStartStop();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the row titled and subtitled from the CONFIG_COMMON_VIDEO_SERVER keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowVideoServerStartStop() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowVideoServerStartStop = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control23));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowVideoServerStartStop";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_VIDEO_SERVER"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_VIDEO_SERVER_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the start/stop control for ApplicationType "AccAndSec", with auto postback
        /// turned off.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_applicationstartstopcontrol_ascx __BuildControlAccAndSecStartStop() {
            global::ASP.usercontrols_config_applicationstartstopcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_applicationstartstopcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_applicationstartstopcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_applicationstartstopcontrol_ascx();
            }
            this.AccAndSecStartStop = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "AccAndSecStartStop";
            @__ctrl.ApplicationType = "AccAndSec";
            @__ctrl.IsAutoPostBackEnabled = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the AccAndSec row. It holds only AccAndSecStartStop.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control24(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_applicationstartstopcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlAccAndSecStartStop();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the row titled and subtitled from resources for the AccAndSec start/stop
        /// control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowAccAndSecStartStop() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowAccAndSecStartStop = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control24));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowAccAndSecStartStop";
            // The resource keys are spelled CONFIG_COMMON_ACCESS_AND_SECUIRITY. They must match
            // the resource file exactly, or the title and subtitle come out empty.
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_ACCESS_AND_SECUIRITY"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_ACCESS_AND_SECUIRITY_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the status label, 400 pixels wide, in a small monospace font. It starts without
        /// text; the refresh button's handler or other code fills it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelStatus() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelStatus = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelStatus";
            // word-wrap: break-word lets long tokens with no spaces wrap inside the 400-pixel
            // width instead of overflowing the row.
            @__ctrl.Attributes.Add("style", "font-family:Courier New; font-size: small;word-wrap: break-word");
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the icon-only refresh button. It has the symbol image Bt-Update.png and a
        /// localized tooltip, and it raises ButtonUpdateStatusClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonUpdate() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonUpdate = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonUpdate";
            // Symbol names an image file that the button user control renders. No Text or size is
            // set here, unlike the other buttons.
            @__ctrl.Symbol = "Bt-Update.png";
            @__ctrl.Tooltip = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_BUTTON_UPDATE_TOOLTIP"), System.Globalization.CultureInfo.CurrentCulture);
            // Because this button sits inside the Conditional UpdatePanelStatus, its click
            // refreshes only the status panel.
            @__ctrl.Click += new System.EventHandler(this.ButtonUpdateStatusClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of UpdatePanelStatus. The status label floats left and the refresh
        /// button floats right.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control26(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <div style=\"float:left\">\r\n                            "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControlLabelStatus();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                        <div style=\"float:rig" +
                        "ht\">\r\n                            "));
            global::ASP.usercontrols_button_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControlButtonUpdate();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    "));
        }
        
        /// <summary>
        /// Creates the status UpdatePanel in Conditional mode. It re-renders only for postbacks
        /// from its own controls or an explicit Update call.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelStatus() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelStatus = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control26));
            @__ctrl.ID = "UpdatePanelStatus";
            // Conditional keeps the status label unchanged during async postbacks started by other
            // panels, such as the firmware timer every 20 seconds.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the status row. It wraps UpdatePanelStatus in a div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control25(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div>\r\n                    "));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControlUpdatePanelStatus();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// Creates the status row. Its title comes from CONFIG_COMMON_CURRENT_STATUS and its
        /// subtitle is empty.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowStatus() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowStatus = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control25));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowStatus";
            @__ctrl.Subtitle = "";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_CURRENT_STATUS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the type label in a small monospace font. No text is set here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelType() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelType = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelType";
            @__ctrl.Attributes.Add("style", "font-family:Courier New;font-size:small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the type row. It holds only LabelType.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control27(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControlLabelType();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the row titled and subtitled from the CONFIG_COMMON_TYPE_DESCRIPTION keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowType() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowType = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control27));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowType";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_TYPE_DESCRIPTION"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_TYPE_DESCRIPTION_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the references popup user control, starting hidden. It is added directly to the
        /// tab content between the type row and the references row, not inside any row, so it
        /// exists as soon as the tab's content template is built.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.panels_computer_popups_popupdisplayreferences_ascx __BuildControlReferancePopUp() {
            global::ASP.panels_computer_popups_popupdisplayreferences_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.panels_computer_popups_popupdisplayreferences_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_popups_popupdisplayreferences_ascx))));
            }
            else {
                @__ctrl = new global::ASP.panels_computer_popups_popupdisplayreferences_ascx();
            }
            this.ReferancePopUp = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ReferancePopUp";
            // PopUpVisible starts false. Showing it is left to other code, such as
            // ButtonShowReferences_OnClick.
            @__ctrl.PopUpVisible = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the references button, 300 wide and 50 high. A click runs client script first
        /// and then posts back to ButtonShowReferences_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonShowReferences() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonShowReferences = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonShowReferences";
            @__ctrl.Width = 300;
            @__ctrl.Height = 50;
            // Before the postback, jQuery fades in every element with the class "loading" over 200
            // milliseconds, giving a busy indicator while the server works.
            @__ctrl.OnClientClick = "$(\'.loading\').fadeIn(200);";
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_REFERENCE_BUTTON"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonShowReferences_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the references row. It places ButtonShowReferences in a
        /// right-floated div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control28(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                 <div style=\"float:right\">\r\n               "));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlButtonShowReferences();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n                     </div>\r\n            "));
        }
        
        /// <summary>
        /// Creates the row titled from CONFIG_REFERENCES and subtitled from
        /// CONFIG_COMMON_REFERENCE_DESC.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowReferences() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowReferences = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control28));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowReferences";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_REFERENCES"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_REFERENCE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the duplicate button, 150 wide and 40 high, which raises
        /// ButtonDuplicateNodeClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonDuplicateNode() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonDuplicateNode = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDuplicateNode";
            @__ctrl.Width = 150;
            @__ctrl.Height = 40;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_DUPLICATE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonDuplicateNodeClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of UpdatePanelDuplicate. It holds only the duplicate button.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control30(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlButtonDuplicateNode();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the UpdatePanel around the duplicate button with the default update mode.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelDuplicate() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelDuplicate = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control30));
            @__ctrl.ID = "UpdatePanelDuplicate";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the duplicate row. It uses the same empty-left, right-floated layout
        /// as the browser and delete rows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control29(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div>\r\n                    <div style=\"float:left\">" +
                        "</div>\r\n                    <div style=\"float:right\">\r\n                " +
                        "        "));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControlUpdatePanelDuplicate();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// Creates the row titled from CONFIG_DUPLICATE. No subtitle is assigned.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDuplicateNode() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDuplicateNode = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control29));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDuplicateNode";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DUPLICATE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the red delete button, 150 wide and 40 high. Its caption comes from DELETE and a
        /// click raises ButtonDeleteNodeClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonDeleteNode() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonDeleteNode = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDeleteNode";
            @__ctrl.Width = 150;
            @__ctrl.Height = 40;
            // Color is set after the size here, unlike the firmware buttons. Property order does
            // not matter for these plain assignments.
            @__ctrl.Color = "Red";
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "DELETE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteNodeClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of UpdatePanelDelete. It holds only the delete button.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control32(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlButtonDeleteNode();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the UpdatePanel around the delete button with the default update mode.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelDelete() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelDelete = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control32));
            @__ctrl.ID = "UpdatePanelDelete";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the delete row. It puts the panel in the right-floated column.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control31(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div>\r\n                    <div style=\"float:left\">" +
                        "</div>\r\n                    <div style=\"float:right\">\r\n                " +
                        "        "));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControlUpdatePanelDelete();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// Creates the delete row. It reuses the DELETE key for its title, as the button caption
        /// does, and takes its subtitle from CONFIG_DELETE_DESC.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDeleteNode() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDeleteNode = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control31));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDeleteNode";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "DELETE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DELETE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the tab. It adds every row in display order, from name and
        /// description at the top to duplicate and delete at the bottom, with the references popup
        /// placed just before the references row. The order of these calls is the order on screen,
        /// so moving a row means moving its pair of call and AddParsedSubObject lines.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigRowName();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControlConfigRowDescription();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.__BuildControlConfigRowMap();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl4;
            @__ctrl4 = this.__BuildControlConfigRowRoom();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        \r\n\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl5;
            @__ctrl5 = this.__BuildControlConfigRowFirmware();
            __parser.AddParsedSubObject(@__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl6;
            @__ctrl6 = this.__BuildControlConfigRowDeviceReplacement();
            __parser.AddParsedSubObject(@__ctrl6);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("        \r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl7;
            @__ctrl7 = this.__BuildControlConfigRowDisabled();
            __parser.AddParsedSubObject(@__ctrl7);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl8;
            @__ctrl8 = this.__BuildControlConfigRowDocsAndTools();
            __parser.AddParsedSubObject(@__ctrl8);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl9;
            @__ctrl9 = this.__BuildControlConfigRowHouseBaseBrowser();
            __parser.AddParsedSubObject(@__ctrl9);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl10;
            @__ctrl10 = this.__BuildControlConfigRowHouseBaseManagerStartStop();
            __parser.AddParsedSubObject(@__ctrl10);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl11;
            @__ctrl11 = this.__BuildControlConfigRowMediaServerStartStop();
            __parser.AddParsedSubObject(@__ctrl11);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl12;
            @__ctrl12 = this.__BuildControlConfigRowVideoServerStartStop();
            __parser.AddParsedSubObject(@__ctrl12);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl13;
            @__ctrl13 = this.__BuildControlConfigRowAccAndSecStartStop();
            __parser.AddParsedSubObject(@__ctrl13);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl14;
            @__ctrl14 = this.__BuildControlConfigRowStatus();
            __parser.AddParsedSubObject(@__ctrl14);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl15;
            @__ctrl15 = this.__BuildControlConfigRowType();
            __parser.AddParsedSubObject(@__ctrl15);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            // The popup is the only direct child here that is not a config row. It is created
            // together with the tab content rather than inside a nested template.
            global::ASP.panels_computer_popups_popupdisplayreferences_ascx @__ctrl16;
            @__ctrl16 = this.__BuildControlReferancePopUp();
            __parser.AddParsedSubObject(@__ctrl16);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl17;
            @__ctrl17 = this.__BuildControlConfigRowReferences();
            __parser.AddParsedSubObject(@__ctrl17);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl18;
            @__ctrl18 = this.__BuildControlConfigRowDuplicateNode();
            __parser.AddParsedSubObject(@__ctrl18);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl19;
            @__ctrl19 = this.__BuildControlConfigRowDeleteNode();
            __parser.AddParsedSubObject(@__ctrl19);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// Creates the top-level tab control. The tab caption comes from CONFIG_TAB_GENERAL and the
        /// heading from CONFIG_COMMON_SETTINGS. Its Content template __BuildControl__control2
        /// builds all rows, so nearly every inherited control field depends on the tab
        /// instantiating that template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabCommon() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabCommon = @__ctrl;
            // Assigning Content only registers the builder delegate. No row exists until the tab
            // control instantiates the template.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabCommon";
            // Tab and Title use different resource keys, so the tab strip text and the heading
            // inside the tab can differ.
            @__ctrl.Tab = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_TAB_GENERAL"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_COMMON_SETTINGS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Root of the tree. It builds the tab control and adds it as the only parsed child of the
        /// control passed in, which FrameworkInitialize passes as this instance.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.usercontrols_config_configtabcommoncontrol_ascx __ctrl) {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigTabCommon();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(@__ctrl1);
        }
        
        /// <summary>
        /// Runs early in the control's lifecycle and sets up everything the markup declares. The
        /// base setup runs first, then the shared string resource is attached, and last the whole
        /// child tree is built.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base class initializes first, so the control is set up before children are
            // attached to it.
            base.FrameworkInitialize();
            // Points this instance at the static resource read in the first constructor, starting
            // at offset 0. It runs before __BuildControlTree, so the resource is attached before
            // any child control is created.
            SetStringResourcePointer(global::ASP.usercontrols_config_configtabcommoncontrol_ascx.__stringResource, 0);
            // Builds the tree into this instance. After this call only the tab control exists; its
            // rows and their inner controls appear as the templates are instantiated.
            __BuildControlTree(this);
        }
    }
}
