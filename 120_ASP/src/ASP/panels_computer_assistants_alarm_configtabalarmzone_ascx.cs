/*
 * Builds the fixed control tree of an alarm-zone panel. A tab container holds a hidden key-entry
 * field and a main tab. The main tab holds a status display, a right-hand column of three
 * placeholders, a column of action buttons and a keypad whose rows alternate with alarm, arm and
 * disarm buttons. FrameworkInitialize points the control at a string resource, which is kept in
 * static fields shared by all instances, and then runs the build methods from the top down. Each
 * build method creates one control, stores it in a base-class field, sets its properties and,
 * where needed, wires its Click or Tick event to a base-class handler. An enabled ten-second timer
 * drives asynchronous refreshes of the status display and the right-hand column, and a custom
 * render method writes client script that keeps the keypad entry and the status label in step.
 */
namespace ASP {
    using System;
    
    
    /// <summary>
    /// The class adds no state beyond its two static fields. The fields it assigns
    /// (HiddenFieldKeyPadEntry, ZoneStatusLabel and the rest) and the handlers it wires
    /// (Button1_OnClick, DisplayAndRightSide_Update, Timer_Tick and others) must therefore all
    /// exist on the base type for this class to compile.
    /// </summary>
    public class panels_computer_assistants_alarm_configtabalarmzone_ascx : global::Panels_Computer_Assistants_Alarm_ConfigTabAlarmZone {
        
        /// <summary>
        /// This flag is set once the string resource has been read. Because it is static, each
        /// later instance reuses the same resource object instead of reading it again.
        /// </summary>
        private static bool __initialized;
        
        /// <summary>
        /// FrameworkInitialize hands this shared resource to SetStringResourcePointer, and the
        /// render method reads a block of it through WriteUTF8ResourceString. It must therefore be
        /// loaded before any instance renders.
        /// </summary>
        private static object __stringResource;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_alarm_configtabalarmzone_ascx() {
            // The app-relative path is assigned in every constructor call, not only in the first
            // one that loads the resource.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Alarm/ConfigTabAlarmZone.ascx";
            // Only the first instance constructed reads the resource. Later constructors skip this
            // block and keep the object from the first read.
            if ((__initialized == false)) {
                __stringResource = this.ReadStringResource();
                __initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the hidden field that collects keypad digits on the client. Its ClientID is
        /// written into the names and lookups of the script functions that __Render__control2
        /// emits, so the field must exist before rendering.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField __BuildControlHiddenFieldKeyPadEntry() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            // Every build method except the two trigger builders follows this pattern. When the
            // activator service provider is set, the control comes from its GetService for the
            // exact control type and is cast to that type; otherwise it is constructed directly.
            // The provider must return an instance of that type, because the result is used with
            // no further null check.
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            // Storing the control in the base-class field lets event handlers and the render
            // method reach it later. The render method reads HiddenFieldKeyPadEntry.ClientID
            // through this field.
            this.HiddenFieldKeyPadEntry = @__ctrl;
            global::System.Web.UI.WebControls.HiddenField @__ctrl1 = @__ctrl;
            // Setting TemplateControl ties the field to this user control as its owning template
            // before it is added to any parent.
            @__ctrl1.TemplateControl = this;
            // This ID is the basis of the ClientID that the client script passes to
            // document.getElementById. Renaming it changes every script function name derived from
            // it.
            @__ctrl1.ID = "HiddenFieldKeyPadEntry";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the label that shows the zone status text. The client script reads and rewrites
        /// this label's text to append keypad digits, and updateLabel replaces that text outright.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControlZoneStatusLabel() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.ZoneStatusLabel = @__ctrl;
            global::System.Web.UI.WebControls.Label @__ctrl1 = @__ctrl;
            @__ctrl1.TemplateControl = this;
            // The page's theme skin is applied before ID and CssClass are set, so the explicit
            // CssClass assigned two lines later overrides any CssClass the skin supplies.
            @__ctrl1.ApplyStyleSheetSkin(this.Page);
            @__ctrl1.ID = "ZoneStatusLabel";
            @__ctrl1.CssClass = "alarm-status-display-status-Text";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the description line that sits under the status text. It is skinned like
        /// ZoneStatusLabel and then given its own CssClass. The script functions in the render
        /// method refer by ClientID only to ZoneStatusLabel and the hidden field, not to this
        /// label.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControlZoneStatusDescription() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.ZoneStatusDescription = @__ctrl;
            global::System.Web.UI.WebControls.Label @__ctrl1 = @__ctrl;
            @__ctrl1.TemplateControl = this;
            @__ctrl1.ApplyStyleSheetSkin(this.Page);
            @__ctrl1.ID = "ZoneStatusDescription";
            @__ctrl1.CssClass = "alarm-status-display-status-Description-Text";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the content template of DisplayUpdatePanel. Literal markup opens a status-display
        /// block, the status label goes in the zone div, and the description label goes in the
        /// status div after a float-clearing div. The labels are created only when this template is
        /// instantiated, so ZoneStatusLabel and ZoneStatusDescription stay null until the panel
        /// builds its content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                        \r\n                        <div class=\"alarm-stat"+"us-display \">\r\n                            <div class=\"alarm-status-display-zone\">\r\n              " +
                    "                  \r\n                                  "));
            // AddParsedSubObject appends, so the children land in document order between the
            // literals. Moving a line here moves the label in the rendered HTML.
            System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControlZoneStatusLabel();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n\r\n                            <div class=\"alarm-status-disp" +
                    "lay-status\">\r\n                                \r\n                                <div styl" +
                    "e=\"clear: both\"></div>\r\n                                "));
            System.Web.UI.WebControls.Label __ctrl2 = this.__BuildControlZoneStatusDescription();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n                        </div>\r\n\r\n                    "));
        }
        
        /// <summary>
        /// Builds the trigger that makes DisplayUpdatePanel refresh asynchronously on each tick of
        /// the ten-second timer.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.AsyncPostBackTrigger __BuildControl__control6() {
            System.Web.UI.AsyncPostBackTrigger @__ctrl = new System.Web.UI.AsyncPostBackTrigger();
            // ControlID is matched by ID against the timer that
            // __BuildControlTimerPostBackDisplayAndRightHandSide creates. If that ID changes and
            // this string does not, the trigger no longer resolves to the timer.
            @__ctrl.ControlID = "TimerPostBackDisplayAndRightHandSide";
            // The trigger fires only on the timer's Tick event, not on any other event of that
            // control.
            @__ctrl.EventName = "Tick";
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the single tick trigger to the trigger collection of DisplayUpdatePanel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control5(System.Web.UI.UpdatePanelTriggerCollection @__ctrl) {
            System.Web.UI.AsyncPostBackTrigger fromAttTypeTrigger7 = this.__BuildControl__control6();
            @__ctrl.Add(fromAttTypeTrigger7);
        }
        
        /// <summary>
        /// Creates the update panel around the zone status labels. In Conditional mode it
        /// re-renders during an asynchronous postback only when its trigger fires, a child control
        /// posts back, or server code calls Update on it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel __BuildControlDisplayUpdatePanel() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.DisplayUpdatePanel = @__ctrl;
            global::System.Web.UI.UpdatePanel @__ctrl1 = @__ctrl;
            @__ctrl1.TemplateControl = this;
            // The content is supplied as a compiled template that calls __BuildControl__control4.
            // The labels are therefore built inside the panel's content container, not directly
            // under this control.
            @__ctrl1.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control4));
            @__ctrl1.ID = "DisplayUpdatePanel";
            // Conditional mode keeps this panel out of other asynchronous postbacks on the page
            // unless its trigger fires or Update is called.
            @__ctrl1.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            // The same ten-second tick also drives UpdatePanelRightSide, so one tick refreshes the
            // status display and the right-hand column in the same response.
            this.__BuildControl__control5(@__ctrl1.Triggers);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the first of three placeholders in the right-hand column. No content is declared
        /// for them here, so anything they show has to be added through the PlaceHolderSection
        /// fields.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderSection1() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderSection1 = @__ctrl;
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1 = @__ctrl;
            @__ctrl1.TemplateControl = this;
            @__ctrl1.ID = "PlaceHolderSection1";
            return @__ctrl;
        }
        
        /// <summary>
        /// The second right-hand placeholder is built the same way as the first, and
        /// __BuildControl__control7 gives it its own right-Section div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderSection2() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderSection2 = @__ctrl;
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1 = @__ctrl;
            @__ctrl1.TemplateControl = this;
            @__ctrl1.ID = "PlaceHolderSection2";
            return @__ctrl;
        }
        
        /// <summary>
        /// The third right-hand placeholder is the last child inside the right-Sections container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderSection3() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderSection3 = @__ctrl;
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1 = @__ctrl;
            @__ctrl1.TemplateControl = this;
            @__ctrl1.ID = "PlaceHolderSection3";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the template of UpdatePanelRightSide with a right-Sections container that holds
        /// three right-Section divs, one placeholder in each, in the order 1, 2, 3. The panel is
        /// Conditional and triggered by the tick, so controls added to these placeholders are
        /// re-rendered on each ten-second tick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control7(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <div class=\"right-Sections-container\">\r\n\r\n                            <di" +
                    "v class=\"right-Section\">\r\n                                "));
            System.Web.UI.WebControls.PlaceHolder __ctrl1 = this.__BuildControlPlaceHolderSection1();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n\r\n                            <div class=\"right-Sectio" +
                    "n\">\r\n                                "));
            System.Web.UI.WebControls.PlaceHolder __ctrl2 = this.__BuildControlPlaceHolderSection2();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n\r\n                            <div class=\"right-Sectio" +
                    "n\">\r\n                                "));
            System.Web.UI.WebControls.PlaceHolder __ctrl3 = this.__BuildControlPlaceHolderSection3();
            @__parser.AddParsedSubObject(__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n                        </div>\r\n                    "));
        }
        
        /// <summary>
        /// A second trigger for the same timer and event. A separate trigger object is built
        /// because each trigger is added to, and owned by, the collection of a single panel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.AsyncPostBackTrigger __BuildControl__control9() {
            System.Web.UI.AsyncPostBackTrigger @__ctrl = new System.Web.UI.AsyncPostBackTrigger();
            @__ctrl.ControlID = "TimerPostBackDisplayAndRightHandSide";
            @__ctrl.EventName = "Tick";
            return @__ctrl;
        }
        
        /// <summary>
        /// Attaches that trigger to UpdatePanelRightSide, so the right-hand column refreshes on the
        /// same tick as the status display.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control8(System.Web.UI.UpdatePanelTriggerCollection @__ctrl) {
            System.Web.UI.AsyncPostBackTrigger fromAttTypeTrigger13 = this.__BuildControl__control9();
            @__ctrl.Add(fromAttTypeTrigger13);
        }
        
        /// <summary>
        /// Creates the update panel around the right-hand column. Apart from its template and ID,
        /// it is set up the same way as DisplayUpdatePanel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanelRightSide() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelRightSide = @__ctrl;
            global::System.Web.UI.UpdatePanel @__ctrl1 = @__ctrl;
            @__ctrl1.TemplateControl = this;
            @__ctrl1.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control7));
            @__ctrl1.ID = "UpdatePanelRightSide";
            @__ctrl1.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            this.__BuildControl__control8(@__ctrl1.Triggers);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the change-code button at the top of the left action column. Its label text
        /// comes from the global resources, and a click posts back to ButtonChangeCode_OnClick on
        /// the base class.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonChangeCode() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonChangeCode = @__ctrl;
            // The nested user control is initialised against the page before any of its properties
            // are assigned. Every button built below keeps this order.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonChangeCode";
            @__ctrl.TextSize = "14";
            @__ctrl.PressColor = "994422";
            @__ctrl.Width = 60;
            @__ctrl.Height = 50;
            // The text is looked up in the global resource class "Resource" under a fixed key and
            // converted with the current culture. A null lookup result becomes an empty string
            // through Convert.ToString.
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ALARM_BUTTON_CHANGE_CODE"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Click is wired last, once the button is fully configured. The handler runs on the
            // postback that the button raises.
            @__ctrl.Click += new global::System.EventHandler(this.ButtonChangeCode_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the temporary-disable button. It has the same 60 by 50 size and text size as
        /// ButtonChangeCode but its own press colour and resource key, and it posts back to
        /// ButtonTempOff_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonTempOff() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonTempOff = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonTempOff";
            @__ctrl.TextSize = "14";
            @__ctrl.PressColor = "551a8b";
            @__ctrl.Width = 60;
            @__ctrl.Height = 50;
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ALARM_BUTTON_TEMP_DISABLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new global::System.EventHandler(this.ButtonTempOff_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the settings button. It shows a symbol instead of resource text and sets Color
        /// instead of PressColor, and its clicks go to ButtonConfig_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonConfig() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonConfig = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonConfig";
            @__ctrl.Symbol = "tmi-settings";
            @__ctrl.Color = "Blue";
            @__ctrl.Width = 60;
            @__ctrl.Height = 50;
            @__ctrl.Click += new global::System.EventHandler(this.ButtonConfig_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the test button, which uses the general BUTTON_TEST resource key instead of a
        /// CONFIG_ALARM key. The layout method places it in a left-button div with an extra 13px
        /// left margin.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonTest() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonTest = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonTest";
            @__ctrl.TextSize = "14";
            @__ctrl.PressColor = "224400";
            @__ctrl.Width = 60;
            @__ctrl.Height = 50;
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_TEST"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new global::System.EventHandler(this.ButtonTest_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the mute button as a 60 by 50 button with a symbol only. No text, colour or
        /// press colour is set, so those keep the button control's own values. Its clicks go to
        /// ButtonAlarmOff_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonAlarmOff() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonAlarmOff = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonAlarmOff";
            @__ctrl.Symbol = "tmi-sound-mute";
            @__ctrl.Width = 60;
            @__ctrl.Height = 50;
            @__ctrl.Click += new global::System.EventHandler(this.ButtonAlarmOff_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// First keypad key. Each digit key is a 60 by 60 button whose Text is the literal digit.
        /// The keys share no handler: each digit wires its own, here Button1_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButton1() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.Button1 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button1";
            @__ctrl.Text = "1";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.Button1_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Digit key 2 has the same shape as Button1 and is wired to Button2_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButton2() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.Button2 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button2";
            @__ctrl.Text = "2";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.Button2_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Digit key 3 is the last key in the first keypad row and is wired to Button3_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButton3() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.Button3 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button3";
            @__ctrl.Text = "3";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.Button3_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the large 123 by 84 alarm button that sits between the first and second keypad
        /// rows. It uses symbol size 30 with SymbolY 20 and TextY 60, the same three values that
        /// ButtonArmed and ButtonDisarm use, so the three centre buttons share one layout.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonAlarm() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonAlarm = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonAlarm";
            @__ctrl.TextY = 60;
            @__ctrl.Symbol = "tmi-bell";
            @__ctrl.SymbolSize = 30;
            @__ctrl.SymbolY = 20;
            // Unlike the other buttons, this one gets no server Click handler. Its client click
            // script returns false, which cancels the default action of a click in the browser.
            @__ctrl.OnClientClick = "return false;";
            @__ctrl.Width = 123;
            @__ctrl.Height = 84;
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ALARM_BUTTON_ALARM"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Digit key 4 opens the second keypad row and is wired to Button4_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButton4() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.Button4 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button4";
            @__ctrl.Text = "4";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.Button4_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Digit key 5 is the middle of the second keypad row and is wired to Button5_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButton5() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.Button5 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button5";
            @__ctrl.Text = "5";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.Button5_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Digit key 6 closes the second keypad row and is wired to Button6_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButton6() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.Button6 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button6";
            @__ctrl.Text = "6";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.Button6_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the arm button between the second and third keypad rows. It has the same 123 by
        /// 84 size and symbol layout as ButtonAlarm, but it adds a blue press colour and a server
        /// Click handler, ButtonArmed_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonArmed() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonArmed = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonArmed";
            @__ctrl.TextY = 60;
            @__ctrl.Symbol = "tmi-lock-closed";
            @__ctrl.SymbolY = 20;
            @__ctrl.SymbolSize = 30;
            @__ctrl.PressColor = "blue";
            @__ctrl.Width = 123;
            @__ctrl.Height = 84;
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ALARM_BUTTON_ARM"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new global::System.EventHandler(this.ButtonArmed_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Digit key 7 opens the third keypad row and is wired to Button7_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButton7() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.Button7 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button7";
            @__ctrl.Text = "7";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.Button7_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Digit key 8 is the middle of the third keypad row and is wired to Button8_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButton8() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.Button8 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button8";
            @__ctrl.Text = "8";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.Button8_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Digit key 9 closes the third keypad row and is wired to Button9_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButton9() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.Button9 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button9";
            @__ctrl.Text = "9";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.Button9_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the disarm button between the third row and the bottom row. It matches
        /// ButtonArmed in size, symbol layout and press colour, and it differs only in symbol,
        /// resource key and its handler, ButtonDisarm_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonDisarm() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonDisarm = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDisarm";
            @__ctrl.Symbol = "tmi-lock-open";
            @__ctrl.SymbolSize = 30;
            @__ctrl.SymbolY = 20;
            @__ctrl.TextY = 60;
            @__ctrl.PressColor = "blue";
            @__ctrl.Width = 123;
            @__ctrl.Height = 84;
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ALARM_BUTTON_DISARM"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new global::System.EventHandler(this.ButtonDisarm_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// This key sits left of 0 in the bottom row, shows the literal text set below and is wired
        /// to ButtonX_OnClick. It is sized like the digit keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonX() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonX = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonX";
            @__ctrl.Text = "X";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.ButtonX_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Digit key 0 is the middle of the bottom row and is wired to Button0_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButton0() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.Button0 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button0";
            @__ctrl.Text = "0";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.Button0_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// This key sits right of 0 in the bottom row and is wired to ButtonOK_OnClick. Like the
        /// digit keys, it is 60 by 60.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonOK() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonOK = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonOK";
            @__ctrl.Text = "OK";
            @__ctrl.Width = 60;
            @__ctrl.Height = 60;
            @__ctrl.Click += new global::System.EventHandler(this.ButtonOK_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the content template of MainTab in page order. The status panel and the right-hand
        /// panel come first, then the left column of five action buttons, then four keypad rows of
        /// three keys, with a centre button (alarm, arm, disarm) after each of the first three
        /// rows. The 22 controls alternate with literal markup, and a div opened in one literal is
        /// often closed in a later one, so the HTML nesting depends on the literals on both sides
        /// of each control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                \r\n                \r\n\r\n\r\n                "));
            // Both update panels are added before any button, so their markup comes ahead of the
            // left column in the output.
            System.Web.UI.UpdatePanel __ctrl1 = this.__BuildControlDisplayUpdatePanel();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n                \r\n                "));
            System.Web.UI.UpdatePanel __ctrl2 = this.__BuildControlUpdatePanelRightSide();
            @__parser.AddParsedSubObject(__ctrl2);
            // This literal opens the left-control-container. The literal after ButtonAlarmOff
            // closes it and opens the first left-keypad-container.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                \r\n                <div class=\"left-control-container\">"+"\r\n\r\n                    <div class=\"left-button\">\r\n                        "));
            usercontrols_button_ascx __ctrl3 = this.__BuildControlButtonChangeCode();
            @__parser.AddParsedSubObject(__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                    <div class=\"left-button\">\r\n  " +
                    "                      "));
            usercontrols_button_ascx __ctrl4 = this.__BuildControlButtonTempOff();
            @__parser.AddParsedSubObject(__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                    <div class=\"left-button\">\r\n    " +
                    "                    "));
            usercontrols_button_ascx __ctrl5 = this.__BuildControlButtonConfig();
            @__parser.AddParsedSubObject(__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                    <div class=\"left-button\" s" +
                    "tyle=\"margin-left: 13px;\">\r\n                        "));
            usercontrols_button_ascx __ctrl6 = this.__BuildControlButtonTest();
            @__parser.AddParsedSubObject(__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                    <div class=\"left-button-last\">"+"\r\n                        "));
            usercontrols_button_ascx __ctrl7 = this.__BuildControlButtonAlarmOff();
            @__parser.AddParsedSubObject(__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                </div>\r\n\r\n\r\n                " +
                    "\r\n                <div class=\"left-keypad-container\">\r\n                   " +
                    " <div class=\"left-keypad-button-container\">\r\n                        "));
            usercontrols_button_ascx __ctrl8 = this.__BuildControlButton1();
            @__parser.AddParsedSubObject(__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"left-keypad-b" +
                    "utton-container\">\r\n                        "));
            usercontrols_button_ascx __ctrl9 = this.__BuildControlButton2();
            @__parser.AddParsedSubObject(__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"left-keypad-b" +
                    "utton-container\">\r\n                        "));
            usercontrols_button_ascx __ctrl10 = this.__BuildControlButton3();
            @__parser.AddParsedSubObject(__ctrl10);
            // The first keypad row closes here, and a centre-button-container opens for
            // ButtonAlarm. The same pattern of closing a row and opening a centre container
            // follows rows two and three.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n\r\n\r\n                \r" +
                    "\n                <div class=\"center-button-container\">\r\n                    "));
            usercontrols_button_ascx __ctrl11 = this.__BuildControlButtonAlarm();
            @__parser.AddParsedSubObject(__ctrl11);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n\r\n\r\n                \r\n                <div class=\"lef"+
                    "t-keypad-container\">\r\n                    <div class=\"left-keypad-button-cont" +
                    "ainer\">\r\n                        "));
            usercontrols_button_ascx __ctrl12 = this.__BuildControlButton4();
            @__parser.AddParsedSubObject(__ctrl12);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"left-keypad-b" +
                    "utton-container\">\r\n                        "));
            usercontrols_button_ascx __ctrl13 = this.__BuildControlButton5();
            @__parser.AddParsedSubObject(__ctrl13);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"left-keypad-b" +
                    "utton-container\">\r\n                        "));
            usercontrols_button_ascx __ctrl14 = this.__BuildControlButton6();
            @__parser.AddParsedSubObject(__ctrl14);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n\r\n                \r" +
                    "\n                <div class=\"center-button-container\">\r\n                    "));
            usercontrols_button_ascx __ctrl15 = this.__BuildControlButtonArmed();
            @__parser.AddParsedSubObject(__ctrl15);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n\r\n\r\n                \r\n                <div class=\"lef"+
                    "t-keypad-container\">\r\n                    <div class=\"left-keypad-button-cont" +
                    "ainer\">\r\n                        "));
            usercontrols_button_ascx __ctrl16 = this.__BuildControlButton7();
            @__parser.AddParsedSubObject(__ctrl16);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"left-keypad-b" +
                    "utton-container\">\r\n                        "));
            usercontrols_button_ascx __ctrl17 = this.__BuildControlButton8();
            @__parser.AddParsedSubObject(__ctrl17);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"left-keypad-b" +
                    "utton-container\">\r\n                        "));
            usercontrols_button_ascx __ctrl18 = this.__BuildControlButton9();
            @__parser.AddParsedSubObject(__ctrl18);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n\r\n                \r" +
                    "\n                <div class=\"center-button-container\">\r\n                    "));
            usercontrols_button_ascx __ctrl19 = this.__BuildControlButtonDisarm();
            @__parser.AddParsedSubObject(__ctrl19);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n\r\n                \r\n                <div class=\"lef"+
                    "t-keypad-container\">\r\n                    <div class=\"left-keypad-button-cont" +
                    "ainer\">\r\n                        "));
            usercontrols_button_ascx __ctrl20 = this.__BuildControlButtonX();
            @__parser.AddParsedSubObject(__ctrl20);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"left-keypad-b" +
                    "utton-container\">\r\n                        "));
            usercontrols_button_ascx __ctrl21 = this.__BuildControlButton0();
            @__parser.AddParsedSubObject(__ctrl21);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"left-keypad-b" +
                    "utton-container\">\r\n                        "));
            usercontrols_button_ascx __ctrl22 = this.__BuildControlButtonOK();
            @__parser.AddParsedSubObject(__ctrl22);
            // The final literal closes the bottom keypad row. MainTab receives no further children
            // after it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n\r\n            "));
        }
        
        /// <summary>
        /// Creates the main tab container and gives it __BuildControl__control3 as its Content
        /// template, so the whole keypad layout is built when that container instantiates its
        /// content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowemptycontrol_ascx __BuildControlMainTab() {
            usercontrols_config_configrowemptycontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowemptycontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowemptycontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowemptycontrol_ascx();
            }
            this.MainTab = @__ctrl;
            // Content is assigned before InitializeAsUserControl, the same order ConfigTabAlarm
            // uses, so the template is already in place when the nested control initialises.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "MainTab";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the content of ConfigTabAlarm with exactly two children: the hidden keypad field
        /// at index 0 and MainTab at index 1. It then hands rendering to __Render__control2, which
        /// addresses the children by those two indexes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control2(System.Web.UI.Control @__ctrl) {
            // The hidden field is built and added before MainTab, which is what gives it index 0
            // in the container's Controls collection.
            System.Web.UI.WebControls.HiddenField __ctrl1 = this.__BuildControlHiddenFieldKeyPadEntry();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
            usercontrols_config_configrowemptycontrol_ascx __ctrl2 = this.__BuildControlMainTab();
            @__parser.AddParsedSubObject(__ctrl2);
            // With a render delegate set, the container's children are written by
            // __Render__control2 instead of by default rendering. This is how the script block
            // ends up between the hidden field and the main tab.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__Render__control2));
        }
        
        /// <summary>
        /// Writes the tab content as the hidden field, then a script block, then MainTab. The
        /// script's function names end in the ClientID of the hidden field or of the label, so two
        /// instances of this control on one page get distinct functions, and each function looks up
        /// its elements by those same ClientIDs.
        /// </summary>
        private void __Render__control2(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            __w.Write("\r\n\r\n        ");
            // Index 0 is the hidden field added first in __BuildControl__control2. Adding another
            // child ahead of it would shift both indexes and render the wrong control.
            parameterContainer.Controls[0].RenderControl(__w);
            __w.Write("\r\n\r\n\r\n        <script type=\"text/javascript\">\r\n            function addKeyToHiddenfield" +
                    "");
            // addKeyToHiddenfield followed by the field's ClientID takes (key, entry) and appends
            // key to the hidden field's value, so pressing 4 then 7 leaves "47". The rest of its
            // text continues in the resource block written below.
            __w.Write(this.HiddenFieldKeyPadEntry.ClientID);
            __w.Write("(key, entry) {\r\n\r\n                document.getElementById(\'");
            __w.Write(this.HiddenFieldKeyPadEntry.ClientID);
            __w.Write("\').value += key;\r\n                SetDisplayLabel");
            __w.Write(this.HiddenFieldKeyPadEntry.ClientID);
            // Writes 490 bytes of markup, starting at offset 816 of the string resource that
            // FrameworkInitialize set up; the last argument marks the block as ASCII-only. The
            // ClientID written next continues the text where that block ends.
            this.WriteUTF8ResourceString(__w, 816, 490, true);
            __w.Write(this.HiddenFieldKeyPadEntry.ClientID);
            // SetDisplayLabel followed by the field's ClientID copies the entry into the status
            // label. It takes the label text, strips one trailing run of digits with /[0-9]+$/,
            // and appends the hidden field's value. For example, "Armed 47" with entry "470"
            // becomes "Armed 470". A label that already ends in digits, such as "Zone 2", loses
            // them, so an entry of "5" gives "Zone 5".
            __w.Write("();\r\n            });\r\n\r\n\r\n            function SetDisplayLabel");
            __w.Write(this.HiddenFieldKeyPadEntry.ClientID);
            __w.Write("() {\r\n                  var value = document.getElementById(\'");
            __w.Write(this.HiddenFieldKeyPadEntry.ClientID);
            __w.Write("\').value;\r\n                var text = ($(document.getElementById(\'");
            __w.Write(this.ZoneStatusLabel.ClientID);
            __w.Write("\')).text());\r\n                text = text.replace(/[0-9]+$/g, \'\');\r\n      " +
                    "          //if (console) console.log(\'text : \' + text);\r\n                $(d" +
                    "ocument.getElementById(\'");
            __w.Write(this.ZoneStatusLabel.ClientID);
            __w.Write("\')).text(text + value); \r\n                //$(document.getElementById(\'");
            __w.Write(this.ZoneStatusLabel.ClientID);
            __w.Write("\')).text(text + value.replace(/[0-9]+$/g, \'#\')); //display # instead of c" +
                    "ode (globaly)\r\n\r\n            }\r\n\r\n            function updateLabel");
            // updateLabel takes its suffix from the ClientID of ZoneStatusLabel, not from the
            // hidden field. It replaces the label text with its argument and logs that text when a
            // console is defined, so any caller must build the function name from
            // ZoneStatusLabel.ClientID.
            __w.Write(this.ZoneStatusLabel.ClientID);
            __w.Write("(display) {\r\n                if (typeof console !== \'undefined\')console.log(\'updating zone label....\'+d" +
                    "isplay);\r\n                 $(document.getElementById(\'");
            __w.Write(this.ZoneStatusLabel.ClientID);
            __w.Write("\')).text(display);\r\n            }\r\n            \r\n\r\n        </script>\r\n\r\n     " +
                    "   ");
            // Index 1 is MainTab, written after the closing script tag so that the keypad markup
            // follows the functions.
            parameterContainer.Controls[1].RenderControl(__w);
            __w.Write("\r\n\r\n    ");
        }
        
        /// <summary>
        /// Creates the outer tab control that wraps all visible content. Its Content template is
        /// __BuildControl__control2, and it becomes the first child of this user control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabAlarm() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabAlarm = @__ctrl;
            // As with MainTab, the template is attached before the nested control is initialised
            // against the page.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabAlarm";
            @__ctrl.Tab = "";
            @__ctrl.Title = "";
            @__ctrl.HideSaveButton = true;
            @__ctrl.HideBackButton = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the enabled refresh timer that DisplayUpdatePanel and UpdatePanelRightSide both
        /// name in their triggers. Its ID must stay equal to the ControlID strings in
        /// __BuildControl__control6 and __BuildControl__control9.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.Timer __BuildControlTimerPostBackDisplayAndRightHandSide() {
            System.Web.UI.Timer @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.Timer)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.Timer))));
            }
            else {
                @__ctrl = new System.Web.UI.Timer();
            }
            this.TimerPostBackDisplayAndRightHandSide = @__ctrl;
            global::System.Web.UI.Timer @__ctrl1 = @__ctrl;
            @__ctrl1.TemplateControl = this;
            @__ctrl1.ID = "TimerPostBackDisplayAndRightHandSide";
            // Interval is in milliseconds, so 10000 fires every 10 seconds.
            @__ctrl1.Interval = 10000;
            @__ctrl1.Enabled = true;
            // Each tick raises an asynchronous postback that runs DisplayAndRightSide_Update on
            // the server, and both triggered panels re-render in the same response.
            @__ctrl1.Tick += new System.EventHandler<System.EventArgs>(this.DisplayAndRightSide_Update);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template for UpdatePanelAutoPostBackDisplayAndRightSide, holding only the ten-second
        /// timer between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control10(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.Timer __ctrl1 = this.__BuildControlTimerPostBackDisplayAndRightHandSide();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// Wraps the ten-second timer in a Conditional panel of its own. The timer is a child of
        /// this panel, so each tick also refreshes this panel along with the two panels that name
        /// the timer as a trigger.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanelAutoPostBackDisplayAndRightSide() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelAutoPostBackDisplayAndRightSide = @__ctrl;
            global::System.Web.UI.UpdatePanel @__ctrl1 = @__ctrl;
            @__ctrl1.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control10));
            @__ctrl1.ID = "UpdatePanelAutoPostBackDisplayAndRightSide";
            @__ctrl1.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a one-minute timer that ticks to Timer_Tick. It starts disabled, so it causes no
        /// postback until Enabled is set to true on a later request.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.Timer __BuildControlTimerAutoPostBack() {
            System.Web.UI.Timer @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.Timer)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.Timer))));
            }
            else {
                @__ctrl = new System.Web.UI.Timer();
            }
            this.TimerAutoPostBack = @__ctrl;
            global::System.Web.UI.Timer @__ctrl1 = @__ctrl;
            @__ctrl1.TemplateControl = this;
            @__ctrl1.ID = "TimerAutoPostBack";
            // 60000 milliseconds gives 60 seconds between ticks once the timer is enabled.
            @__ctrl1.Interval = 60000;
            @__ctrl1.Enabled = false;
            @__ctrl1.Tick += new System.EventHandler<System.EventArgs>(this.Timer_Tick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template for UpdatePanelAutoPostBack, holding only the one-minute timer.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control11(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.Timer __ctrl1 = this.__BuildControlTimerAutoPostBack();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// The panel around the one-minute timer is Conditional like the others, so its ticks
        /// refresh only this panel unless Update is called on another one.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanelAutoPostBack() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelAutoPostBack = @__ctrl;
            global::System.Web.UI.UpdatePanel @__ctrl1 = @__ctrl;
            @__ctrl1.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control11));
            @__ctrl1.ID = "UpdatePanelAutoPostBack";
            @__ctrl1.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a second ten-second timer wired to Timer_Display. Like TimerAutoPostBack it
        /// starts disabled, and no trigger names it, so its ticks refresh only the panel that
        /// contains it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.Timer __BuildControlTimerAutoDisplayPostBack() {
            System.Web.UI.Timer @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.Timer)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.Timer))));
            }
            else {
                @__ctrl = new System.Web.UI.Timer();
            }
            this.TimerAutoDisplayPostBack = @__ctrl;
            global::System.Web.UI.Timer @__ctrl1 = @__ctrl;
            @__ctrl1.TemplateControl = this;
            @__ctrl1.ID = "TimerAutoDisplayPostBack";
            @__ctrl1.Interval = 10000;
            @__ctrl1.Enabled = false;
            @__ctrl1.Tick += new System.EventHandler<System.EventArgs>(this.Timer_Display);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template for UpdateDisplayAutoPostBack, holding only the disabled ten-second timer.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control12(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.Timer __ctrl1 = this.__BuildControlTimerAutoDisplayPostBack();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// Wraps the second ten-second timer in a Conditional panel of its own, the last child of
        /// this control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel __BuildControlUpdateDisplayAutoPostBack() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdateDisplayAutoPostBack = @__ctrl;
            global::System.Web.UI.UpdatePanel @__ctrl1 = @__ctrl;
            @__ctrl1.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control12));
            @__ctrl1.ID = "UpdateDisplayAutoPostBack";
            @__ctrl1.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the top-level children of this control in render order. The tab container with
        /// all visible content comes first, followed by three update panels that each hold one
        /// timer, separated by whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(panels_computer_assistants_alarm_configtabalarmzone_ascx @__ctrl) {
            // View state is turned on for this control, so state kept by the child controls can be
            // carried across the timer and button postbacks.
            @__ctrl.EnableViewState = true;
            usercontrols_config_configtabcontrol_ascx __ctrl1 = this.__BuildControlConfigTabAlarm();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
            System.Web.UI.UpdatePanel __ctrl2 = this.__BuildControlUpdatePanelAutoPostBackDisplayAndRightSide();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
            System.Web.UI.UpdatePanel __ctrl3 = this.__BuildControlUpdatePanelAutoPostBack();
            @__parser.AddParsedSubObject(__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            System.Web.UI.UpdatePanel __ctrl4 = this.__BuildControlUpdateDisplayAutoPostBack();
            @__parser.AddParsedSubObject(__ctrl4);
        }
        
        /// <summary>
        /// Base initialisation runs first, then the resource pointer is set, then the tree is
        /// built. The pointer has to be in place before the tree so that the render method inside
        /// the tree can read the resource.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Points this instance at the shared resource from offset 0. The offsets passed to
            // WriteUTF8ResourceString are counted from that start.
            this.SetStringResourcePointer(__stringResource, 0);
            // Builds the direct children now. Controls inside templates are built later, when
            // their containers instantiate those templates.
            this.__BuildControlTree(this);
        }
    }
}
