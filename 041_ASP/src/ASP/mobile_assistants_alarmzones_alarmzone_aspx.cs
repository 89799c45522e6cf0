namespace ASP {
    using System;
    using ASP;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.WebControls.Expressions;
    using System.Web.Compilation;
    using System.Globalization;
    using System.Threading;
    using mobile.Assistants.AlarmZones;
    
    
    #line 1 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
    using System.Globalization;
    
    #line default
    #line hidden
    using System.Resources;
    
    #line 2 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
    using System.Threading;
    
    #line default
    #line hidden
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    using mobile;
    
    #line 11 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmSectionControl.ascx.cs"
    
    #line default
    #line hidden
    
    #line 12 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmSectionControl.ascx.cs"
    
    #line default
    #line hidden
    
    #line 13 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmSectionControl.ascx.cs"
    
    #line default
    #line hidden
    using Path = System.IO.Path;
    
    
    #line 1 "D:\software\OTCBroker\OTCBroker\MasterPages\Bootstrap.master"
    [System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class mobile_assistants_alarmzones_alarmzone_aspx : mobile.Assistants.AlarmZones.mobile_Assistants_AlarmZone, System.Web.IHttpHandler {
        
        private static bool @__initialized;

        private static object @__stringResource;

        private static object @__fileDependencies;

        /// <summary>
        /// The static fields are filled only by the first instance, which is the one that sees
        /// __initialized as false. Every later request reuses the same string resource and
        /// dependency list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public mobile_assistants_alarmzones_alarmzone_aspx() {
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/mobile/Assistants/AlarmZones/AlarmZone.aspx";
            if ((mobile_assistants_alarmzones_alarmzone_aspx.@__initialized == false)) {
                // The string resource holds the long static markup and script text. It is sliced
                // later by offset and length.
                mobile_assistants_alarmzones_alarmzone_aspx.@__stringResource = this.ReadStringResource();
                // Any change to one of these ten files, whether markup, code-behind, the master
                // page or a user control, invalidates the compiled page.
                dependencies = new string[10];
                dependencies[0] = "~/MasterPages/Bootstrap.master.cs";
                dependencies[1] = "~/UserControls/BootstrapButton.ascx";
                dependencies[2] = "~/UserControls/Button.ascx.cs";
                dependencies[3] = "~/mobile/Assistants/AlarmZones/AlarmZone.aspx";
                dependencies[4] = "~/UserControls/Button.ascx";
                dependencies[5] = "~/mobile/Assistants/AlarmZones/AlarmSectionControl.ascx";
                dependencies[6] = "~/mobile/Assistants/AlarmZones/AlarmZone.aspx.cs";
                dependencies[7] = "~/MasterPages/Bootstrap.master";
                dependencies[8] = "~/mobile/Assistants/AlarmZones/AlarmSectionControl.ascx.cs";
                dependencies[9] = "~/UserControls/BootstrapButton.ascx.cs";
                mobile_assistants_alarmzones_alarmzone_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // The flag is set last, so a thrown exception above leaves it false and the next
                // instance tries again.
                mobile_assistants_alarmzones_alarmzone_aspx.@__initialized = true;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent1(System.Web.UI.Control __ctrl) {
            __ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent1));
        }

        /// <summary>
        /// Renders the "head" content. Only a stylesheet link is written.
        /// </summary>
        private void @__RenderContent1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            
            #line 4 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // ResolveUrl turns the "~/" path into an application-relative URL. The query-string
            // suffix is part of the URL string and does not affect the file path.
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-alarm.css?rev16382"));
            
            #line default
            #line hidden
            @__w.Write("\"/>\r\n");
        }

        /// <summary>
        /// Builds the hidden field that collects keypad digits in the browser. The script written
        /// in __RenderContent finds it through its ClientID.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldKeyPadEntry() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            // Every builder follows the same rule. When an application-wide activator is
            // registered, it creates the control. Otherwise the control is created with new.
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.HiddenFieldKeyPadEntry = @__ctrl;
            
            #line 220 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            // The ID fixes the ClientID that the inline script embeds in element lookups and in
            // its function names. Renaming the ID changes all of them together.
            @__ctrl.ID = "HiddenFieldKeyPadEntry";
            return @__ctrl;
        }

        /// <summary>
        /// Builds the back arrow button at the top. It posts back to ButtonBack_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonBackTop() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonBackTop = @__ctrl;
            // A user control has to be initialised against the page before its properties are set.
            // Otherwise the values would be applied to a control that has not joined the page.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonBackTop";
            
            #line 74 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 50;
            
            #line default
            #line hidden
            
            #line 75 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Height = 30;
            
            #line default
            #line hidden
            @__ctrl.Symbol = "tmi-arrow-left";
            
            #line 79 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.ButtonBack_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the heading label for the zone name. Its text is set elsewhere, not in markup.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlAlarmName() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.AlarmName = @__ctrl;
            // The theme skin is applied before ID and CssClass are set, so the markup values set
            // after it win over the skin.
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "AlarmName";
            @__ctrl.CssClass = "h2";
            return @__ctrl;
        }

        /// <summary>
        /// Builds the status label. The inline script both reads this label and overwrites it with
        /// typed digits.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlZoneStatusLabel() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.ZoneStatusLabel = @__ctrl;
            
            #line 284 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ZoneStatusLabel";
            // The CSS class only affects styling. The script finds the label by ClientID, not by
            // this class.
            @__ctrl.CssClass = "alarm-status-display-status-Text";
            return @__ctrl;
        }

        /// <summary>
        /// Builds the label for the status description, shown under the status text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlZoneStatusDescription() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.ZoneStatusDescription = @__ctrl;
            
            #line 294 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ZoneStatusDescription";
            @__ctrl.CssClass = "alarm-status-display-status-Description-Text";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of DisplayUpdatePanel. It holds the status label and the description
        /// label, and these are the only parts this panel redraws on a partial postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 278 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                \r\n                <div class=\"alarm-status-display \">\r\n                   " +
                        " <div class=\"alarm-status-display-zone\">\r\n                        "));
            
            #line default
            #line hidden
            
            #line 283 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControlZoneStatusLabel();
            
            #line default
            #line hidden
            
            #line 283 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line 285 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                    <div class=\"alarm-status-di" +
                        "splay-status\">\r\n                        <div style=\"clear: both\"></div>\r\n    " +
                        "                    "));
            
            #line default
            #line hidden
            
            #line 293 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControlZoneStatusDescription();
            
            #line default
            #line hidden
            
            #line 293 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line 295 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n\r\n            "));
            
            #line default
            #line hidden
        }

        /// <summary>
        /// A trigger that ties the Tick event of TimerPostBackDisplayAndRightHandSide to the panel
        /// that owns this trigger.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.AsyncPostBackTrigger @__BuildControl__control5() {
            System.Web.UI.AsyncPostBackTrigger @__ctrl;
            @__ctrl = new System.Web.UI.AsyncPostBackTrigger();
            
            #line 302 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // The ControlID is resolved by string at run time. If the timer's ID changes and this
            // string does not, the timer stops refreshing the panel.
            @__ctrl.ControlID = "TimerPostBackDisplayAndRightHandSide";
            
            #line default
            #line hidden
            @__ctrl.EventName = "Tick";
            return @__ctrl;
        }

        /// <summary>
        /// Adds the timer trigger to DisplayUpdatePanel's trigger collection.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control4(System.Web.UI.UpdatePanelTriggerCollection __ctrl) {
            System.Web.UI.AsyncPostBackTrigger @__ctrl1 = this.@__BuildControl__control5();
            
            #line 301 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            __ctrl.Add(@__ctrl1);
            
            #line default
            #line hidden
        }

        /// <summary>
        /// Builds the status display panel. In Conditional mode it redraws only when its trigger
        /// fires, when a postback comes from inside it, or when code calls Update on it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlDisplayUpdatePanel() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.DisplayUpdatePanel = @__ctrl;
            // The template is built from the compiled method each time the panel instantiates it.
            // The panel does not keep a cached copy.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            @__ctrl.ID = "DisplayUpdatePanel";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            this.@__BuildControl__control4(@__ctrl.Triggers);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the change-code button. The same pattern applies to the other captioned action
        /// buttons: the caption comes from the global "Resource" file for the current culture.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonChangeCode() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonChangeCode = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonChangeCode";
            // TextSize and PressColor are passed to the user control as strings. The control
            // interprets them, and the interpretation is not shown here.
            @__ctrl.TextSize = "14";
            @__ctrl.PressColor = "994422";
            
            #line 330 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 50;
            // If the resource key is missing, the lookup yields null, and Convert.ToString turns
            // null into an empty caption. The page does not throw.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ALARM_BUTTON_CHANGE_CODE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line 334 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.ButtonChangeCode_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the temporary-disable button. It posts back to ButtonTempOff_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonTempOff() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonTempOff = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonTempOff";
            @__ctrl.TextSize = "14";
            @__ctrl.PressColor = "551a8b";
            
            #line 338 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 50;
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ALARM_BUTTON_TEMP_DISABLE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line 342 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.ButtonTempOff_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the settings button. It is registered with its click handler even though it
        /// starts hidden.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonConfig() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonConfig = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonConfig";
            
            #line 346 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // A control with Visible false is not rendered at all, so its Click handler cannot
            // fire until code-behind shows the button. The fixed-size div placed before it in the
            // markup keeps the layout.
            @__ctrl.Visible = false;
            
            #line default
            #line hidden
            @__ctrl.Symbol = "tmi-settings";
            @__ctrl.Color = "Blue";
            
            #line 350 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 50;
            
            #line 353 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.ButtonConfig_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the test button. It posts back to ButtonTest_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonTest() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonTest = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonTest";
            @__ctrl.TextSize = "14";
            @__ctrl.PressColor = "224400";
            
            #line 357 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 50;
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_TEST"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line 361 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.ButtonTest_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the mute button, which has an icon and no caption. It posts back to
        /// ButtonAlarmOff_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonAlarmOff() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonAlarmOff = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonAlarmOff";
            @__ctrl.Symbol = "tmi-sound-mute";
            
            #line 365 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 50;
            
            #line 368 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.ButtonAlarmOff_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds keypad digit 1. Buttons 0 to 9 use the same 60 by 60 size, and each has its own
        /// handler Button&lt;n&gt;_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton1() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.Button1 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button1";
            // The caption is the digit itself. Whatever the handler appends to the code is decided
            // in Button1_OnClick, not by this text.
            @__ctrl.Text = "1";
            
            #line 379 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 381 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.Button1_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton2() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.Button2 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button2";
            @__ctrl.Text = "2";
            
            #line 386 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 388 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.Button2_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton3() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.Button3 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button3";
            @__ctrl.Text = "3";
            
            #line 393 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 395 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.Button3_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the large bell button that sits between the keypad rows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonAlarm() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonAlarm = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonAlarm";
            
            #line 403 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // TextY and SymbolY place the caption below the icon inside the 123 by 84 button. For
            // example, the icon is at 20, the caption at 60, and the icon size is 30.
            @__ctrl.TextY = 60;
            
            #line default
            #line hidden
            @__ctrl.Symbol = "tmi-bell";
            
            #line 409 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.SymbolSize = 30;
            
            #line default
            #line hidden
            @__ctrl.SymbolY = 20;
            
            #line 412 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 123;
            
            #line default
            #line hidden
            @__ctrl.Height = 84;
            // The client click returns false, so the browser never posts this button back. No
            // Click handler is attached, so the button acts only as an indicator.
            @__ctrl.OnClientClick = "return false;";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ALARM_BUTTON_ALARM"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton4() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.Button4 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button4";
            @__ctrl.Text = "4";
            
            #line 434 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 436 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.Button4_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton5() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.Button5 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button5";
            @__ctrl.Text = "5";
            
            #line 441 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 443 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.Button5_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton6() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.Button6 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button6";
            @__ctrl.Text = "6";
            
            #line 448 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 450 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.Button6_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the arm button. Arm and disarm share the 123 by 84 size and the same icon and
        /// caption offsets as the bell button.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonArmed() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonArmed = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonArmed";
            
            #line 460 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__ctrl.TextY = 60;
            
            #line default
            #line hidden
            @__ctrl.Symbol = "tmi-lock-closed";
            @__ctrl.SymbolY = 20;
            
            #line 466 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.SymbolSize = 30;
            
            #line default
            #line hidden
            @__ctrl.PressColor = "blue";
            
            #line 469 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 123;
            
            #line default
            #line hidden
            @__ctrl.Height = 84;
            // The caption comes from the resource key CONFIG_ALARM_BUTTON_ARM in the current
            // culture.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ALARM_BUTTON_ARM"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line 473 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.ButtonArmed_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton7() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.Button7 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button7";
            @__ctrl.Text = "7";
            
            #line 483 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 485 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.Button7_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton8() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.Button8 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button8";
            @__ctrl.Text = "8";
            
            #line 490 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 492 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.Button8_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton9() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.Button9 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button9";
            @__ctrl.Text = "9";
            
            #line 497 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 499 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.Button9_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the disarm button. It posts back to ButtonDisarm_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonDisarm() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonDisarm = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDisarm";
            @__ctrl.Symbol = "tmi-lock-open";
            
            #line 509 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.SymbolSize = 30;
            
            #line default
            #line hidden
            @__ctrl.SymbolY = 20;
            
            #line 512 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__ctrl.TextY = 60;
            
            #line default
            #line hidden
            @__ctrl.PressColor = "blue";
            
            #line 514 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 123;
            
            #line default
            #line hidden
            @__ctrl.Height = 84;
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ALARM_BUTTON_DISARM"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line 518 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.ButtonDisarm_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the "X" keypad key. What it clears is decided in ButtonX_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonX() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonX = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonX";
            @__ctrl.Text = "X";
            
            #line 523 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 525 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.ButtonX_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton0() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.Button0 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button0";
            @__ctrl.Text = "0";
            
            #line 530 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 532 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.Button0_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the "OK" keypad key, which submits the entered code through ButtonOK_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonOK() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonOK = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonOK";
            @__ctrl.Text = "OK";
            
            #line 536 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Width = 60;
            
            #line default
            #line hidden
            @__ctrl.Height = 60;
            
            #line 539 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Click += new System.EventHandler(this.ButtonOK_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// The three section placeholders start empty. Section controls are added to them at run
        /// time, so their contents have to be rebuilt on every request, postbacks included.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderSection1() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderSection1 = @__ctrl;
            
            #line 579 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            @__ctrl.ID = "PlaceHolderSection1";
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderSection2() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderSection2 = @__ctrl;
            
            #line 591 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            @__ctrl.ID = "PlaceHolderSection2";
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderSection3() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderSection3 = @__ctrl;
            
            #line 602 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            @__ctrl.ID = "PlaceHolderSection3";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of UpdatePanelRightSide. It holds three right-hand section containers,
        /// each wrapping one placeholder.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control6(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 547 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                <div class=\"right-Section\">\r\n                    "));
            
            #line default
            #line hidden
            
            #line 576 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.WebControls.PlaceHolder @__ctrl1 = this.@__BuildControlPlaceHolderSection1();
            
            #line default
            #line hidden
            
            #line 576 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line 580 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n\r\n                <div class=\"right-Section\">\r\n      " +
                        "              "));
            
            #line default
            #line hidden
            
            #line 588 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.WebControls.PlaceHolder @__ctrl2 = this.@__BuildControlPlaceHolderSection2();
            
            #line default
            #line hidden
            
            #line 588 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line 592 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n\r\n                <div class=\"right-Section\">\r\n   " +
                        "                 "));
            
            #line default
            #line hidden
            
            #line 599 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.WebControls.PlaceHolder @__ctrl3 = this.@__BuildControlPlaceHolderSection3();
            
            #line default
            #line hidden
            
            #line 599 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line 603 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
            
            #line default
            #line hidden
        }

        /// <summary>
        /// This trigger has the same role as the display trigger: one timer tick refreshes both the
        /// status panel and the right-side panel in the same async postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.AsyncPostBackTrigger @__BuildControl__control8() {
            System.Web.UI.AsyncPostBackTrigger @__ctrl;
            @__ctrl = new System.Web.UI.AsyncPostBackTrigger();
            
            #line 611 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__ctrl.ControlID = "TimerPostBackDisplayAndRightHandSide";
            
            #line default
            #line hidden
            @__ctrl.EventName = "Tick";
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control7(System.Web.UI.UpdatePanelTriggerCollection __ctrl) {
            System.Web.UI.AsyncPostBackTrigger @__ctrl1 = this.@__BuildControl__control8();
            
            #line 610 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            __ctrl.Add(@__ctrl1);
            
            #line default
            #line hidden
        }

        /// <summary>
        /// Builds the right-side panel. Being Conditional, it is left untouched by keypad postbacks
        /// from outside it unless code calls Update.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelRightSide() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelRightSide = @__ctrl;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));
            @__ctrl.ID = "UpdatePanelRightSide";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            this.@__BuildControl__control7(@__ctrl.Triggers);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the main layout div. It holds the back button, the name, the status panel, the
        /// action row, the keypad and the right-side panel, in that order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control2() {
            // A plain HTML div created with new. Unlike the other controls, it never goes through
            // the activator.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 76 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 74 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "col-12 mt-0 centerChildren");
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 60 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    \r\n    <div class=\"align-left\">\r\n             "));
            
            #line default
            #line hidden
            
            #line 73 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonBackTop();
            
            #line default
            #line hidden
            
            #line 73 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line 80 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    <div class=\"clearNoSpace\"></div>\r\n    <div class=" +
                        "\"center-block text-center mb-5\">\r\n        "));
            
            #line default
            #line hidden
            
            #line 83 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControlAlarmName();
            
            #line default
            #line hidden
            
            #line 83 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line 85 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"gradientLine-long\"></div>\r\n    </div>\r\n\r\n    <div c" +
                        "lass=\"col-6 center-block\" style=\"min-width: 370px;max-width: 370px\">\r\n\r\n     " +
                        "   "));
            
            #line default
            #line hidden
            
            #line 90 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.UpdatePanel @__ctrl3 = this.@__BuildControlDisplayUpdatePanel();
            
            #line default
            #line hidden
            
            #line 90 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line 305 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n        \r\n        <div class=\"align-left\">\r\n\r\n            <div cla" +
                        "ss=\"left-button\">\r\n                "));
            
            #line default
            #line hidden
            
            #line 314 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl4 = this.@__BuildControlButtonChangeCode();
            
            #line default
            #line hidden
            
            #line 314 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl4);
            
            #line 335 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"left-button\">\r\n         " +
                        "       "));
            
            #line default
            #line hidden
            
            #line 337 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl5 = this.@__BuildControlButtonTempOff();
            
            #line default
            #line hidden
            
            #line 337 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl5);
            
            #line 343 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"left-button\">\r\n     " +
                        "           <div style=\"width: 63px;height: 50px\"></div>\r\n                " +
                        ""));
            
            #line default
            #line hidden
            
            #line 347 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl6 = this.@__BuildControlButtonConfig();
            
            #line default
            #line hidden
            
            #line 347 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl6);
            
            #line 354 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"left-button\" style=\"ma" +
                        "rgin-left: 13px;\">\r\n                "));
            
            #line default
            #line hidden
            
            #line 356 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl7 = this.@__BuildControlButtonTest();
            
            #line default
            #line hidden
            
            #line 356 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl7);
            
            #line 362 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"left-button-last\">\r" +
                        "\n                "));
            
            #line default
            #line hidden
            
            #line 364 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl8 = this.@__BuildControlButtonAlarmOff();
            
            #line default
            #line hidden
            
            #line 364 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl8);
            
            #line 370 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n        </div>\r\n\r\n\r\n        \r\n        <div c" +
                        "lass=\"left-keypad-container\">\r\n            <div class=\"left-keypad-button-co" +
                        "ntainer\">\r\n                "));
            
            #line default
            #line hidden
            
            #line 378 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl9 = this.@__BuildControlButton1();
            
            #line default
            #line hidden
            
            #line 378 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl9);
            
            #line 382 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div class=\"left-keypad-button-con" +
                        "tainer\">\r\n                "));
            
            #line default
            #line hidden
            
            #line 385 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl10 = this.@__BuildControlButton2();
            
            #line default
            #line hidden
            
            #line 385 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl10);
            
            #line 389 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div class=\"left-keypad-button-con" +
                        "tainer\">\r\n                "));
            
            #line default
            #line hidden
            
            #line 392 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl11 = this.@__BuildControlButton3();
            
            #line default
            #line hidden
            
            #line 392 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl11);
            
            #line 396 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n\r\n\r\n        \r\n        <div c" +
                        "lass=\"center-button-container\">\r\n            "));
            
            #line default
            #line hidden
            
            #line 402 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl12 = this.@__BuildControlButtonAlarm();
            
            #line default
            #line hidden
            
            #line 402 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl12);
            
            #line 430 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n\r\n        \r\n        <div class=\"left-keypad-conta" +
                        "iner\">\r\n            <div class=\"left-keypad-button-container\">\r\n             " +
                        "   "));
            
            #line default
            #line hidden
            
            #line 437 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl13 = this.@__BuildControlButton4();
            
            #line default
            #line hidden
            
            #line 437 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl13);
            
            #line 441 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div class=\"left-keypad-button-con" +
                        "tainer\">\r\n                "));
            
            #line default
            #line hidden
            
            #line 444 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl14 = this.@__BuildControlButton5();
            
            #line default
            #line hidden
            
            #line 444 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl14);
            
            #line 448 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div class=\"left-keypad-button-con" +
                        "tainer\">\r\n                "));
            
            #line default
            #line hidden
            
            #line 451 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl15 = this.@__BuildControlButton6();
            
            #line default
            #line hidden
            
            #line 451 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl15);
            
            #line 455 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n\r\n        \r\n        <div c" +
                        "lass=\"center-button-container\">\r\n            "));
            
            #line default
            #line hidden
            
            #line 461 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl16 = this.@__BuildControlButtonArmed();
            
            #line default
            #line hidden
            
            #line 461 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl16);
            
            #line 480 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n\r\n        \r\n        <div class=\"left-keypad-conta" +
                        "iner\">\r\n            <div class=\"left-keypad-button-container\">\r\n             " +
                        "   "));
            
            #line default
            #line hidden
            
            #line 487 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl17 = this.@__BuildControlButton7();
            
            #line default
            #line hidden
            
            #line 487 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl17);
            
            #line 491 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div class=\"left-keypad-button-con" +
                        "tainer\">\r\n                "));
            
            #line default
            #line hidden
            
            #line 494 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl18 = this.@__BuildControlButton8();
            
            #line default
            #line hidden
            
            #line 494 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl18);
            
            #line 498 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div class=\"left-keypad-button-con" +
                        "tainer\">\r\n                "));
            
            #line default
            #line hidden
            
            #line 501 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl19 = this.@__BuildControlButton9();
            
            #line default
            #line hidden
            
            #line 501 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl19);
            
            #line 505 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n\r\n        \r\n        <div c" +
                        "lass=\"center-button-container\">\r\n            "));
            
            #line default
            #line hidden
            
            #line 511 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl20 = this.@__BuildControlButtonDisarm();
            
            #line default
            #line hidden
            
            #line 511 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl20);
            
            #line 522 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n        \r\n        <div class=\"left-keypad-conta" +
                        "iner\">\r\n            <div class=\"left-keypad-button-container\">\r\n             " +
                        "   "));
            
            #line default
            #line hidden
            
            #line 527 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl21 = this.@__BuildControlButtonX();
            
            #line default
            #line hidden
            
            #line 527 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl21);
            
            #line 531 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div class=\"left-keypad-button-con" +
                        "tainer\">\r\n                "));
            
            #line default
            #line hidden
            
            #line 534 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl22 = this.@__BuildControlButton0();
            
            #line default
            #line hidden
            
            #line 534 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl22);
            
            #line 538 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div class=\"left-keypad-button-con" +
                        "tainer\">\r\n                "));
            
            #line default
            #line hidden
            
            #line 541 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl23 = this.@__BuildControlButtonOK();
            
            #line default
            #line hidden
            
            #line 541 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl23);
            
            #line 545 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // Static markup between the keypad and the right-side panel. It is the first 282 units
            // of the string resource, and the script later starts reading at offset 282, so the
            // two slices must stay contiguous.
            @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(0, 282, true));
            
            #line default
            #line hidden
            
            #line 545 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.UpdatePanel @__ctrl24 = this.@__BuildControlUpdatePanelRightSide();
            
            #line default
            #line hidden
            
            #line 545 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl24);
            
            #line 618 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n    </div>\r\n\r\n\r\n"));
            
            #line default
            #line hidden
            return @__ctrl;
        }

        /// <summary>
        /// Builds the timer that drives both display triggers. It is the only timer that starts
        /// enabled.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.Timer @__BuildControlTimerPostBackDisplayAndRightHandSide() {
            System.Web.UI.Timer @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.Timer)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.Timer))));
            }
            else {
                @__ctrl = new System.Web.UI.Timer();
            }
            this.TimerPostBackDisplayAndRightHandSide = @__ctrl;
            
            #line 625 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            @__ctrl.ID = "TimerPostBackDisplayAndRightHandSide";
            
            #line 619 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // The interval is in milliseconds: 10000 is one refresh every 10 seconds while the
            // page is open.
            @__ctrl.Interval = 10000;
            
            #line default
            #line hidden
            
            #line 620 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__ctrl.Enabled = true;
            
            #line default
            #line hidden
            
            #line 621 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             // Each tick posts back asynchronously and runs DisplayAndRightSide_Update before the
             // triggered panels redraw.
             @__ctrl.Tick += new System.EventHandler<System.EventArgs>(this.DisplayAndRightSide_Update);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control9(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 617 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 618 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.Timer @__ctrl1 = this.@__BuildControlTimerPostBackDisplayAndRightHandSide();
            
            #line default
            #line hidden
            
            #line 618 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line 622 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
        }

        /// <summary>
        /// Wraps the refresh timer in its own Conditional panel, so that ticks do not redraw the
        /// timer's container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelAutoPostBackDisplayAndRightSide() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelAutoPostBackDisplayAndRightSide = @__ctrl;
            
            #line 626 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 617 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control9));
            
            #line default
            #line hidden
            @__ctrl.ID = "UpdatePanelAutoPostBackDisplayAndRightSide";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }

        /// <summary>
        /// Builds the 60 second timer (60000 ms). It starts disabled, so Timer_Tick runs only after
        /// code-behind turns it on.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.Timer @__BuildControlTimerAutoPostBack() {
            System.Web.UI.Timer @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.Timer)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.Timer))));
            }
            else {
                @__ctrl = new System.Web.UI.Timer();
            }
            this.TimerAutoPostBack = @__ctrl;
            
            #line 634 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            @__ctrl.ID = "TimerAutoPostBack";
            
            #line 628 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Interval = 60000;
            
            #line default
            #line hidden
            
            #line 629 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__ctrl.Enabled = false;
            
            #line default
            #line hidden
            
            #line 630 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Tick += new System.EventHandler<System.EventArgs>(this.Timer_Tick);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control10(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 626 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 627 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.Timer @__ctrl1 = this.@__BuildControlTimerAutoPostBack();
            
            #line default
            #line hidden
            
            #line 627 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line 631 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelAutoPostBack() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelAutoPostBack = @__ctrl;
            
            #line 635 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 626 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control10));
            
            #line default
            #line hidden
            @__ctrl.ID = "UpdatePanelAutoPostBack";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }

        /// <summary>
        /// Builds a second 10 second timer. It starts disabled and, once enabled, calls
        /// Timer_Display.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.Timer @__BuildControlTimerAutoDisplayPostBack() {
            System.Web.UI.Timer @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.Timer)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.Timer))));
            }
            else {
                @__ctrl = new System.Web.UI.Timer();
            }
            this.TimerAutoDisplayPostBack = @__ctrl;
            
            #line 644 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            @__ctrl.ID = "TimerAutoDisplayPostBack";
            
            #line 638 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Interval = 10000;
            
            #line default
            #line hidden
            
            #line 639 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__ctrl.Enabled = false;
            
            #line default
            #line hidden
            
            #line 640 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.Tick += new System.EventHandler<System.EventArgs>(this.Timer_Display);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control11(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 636 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 637 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.Timer @__ctrl1 = this.@__BuildControlTimerAutoDisplayPostBack();
            
            #line default
            #line hidden
            
            #line 637 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line 641 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
        }

        /// <summary>
        /// Each disabled timer sits in its own Conditional panel, so that enabling or disabling it
        /// on a postback only needs that panel to update.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdateDisplayAutoPostBack() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdateDisplayAutoPostBack = @__ctrl;
            
            #line 645 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
             @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 636 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control11));
            
            #line default
            #line hidden
            @__ctrl.ID = "UpdateDisplayAutoPostBack";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }

        /// <summary>
        /// Builds the main content. The order of AddParsedSubObject fixes the indices used in
        /// __RenderContent: 0 is the hidden field, 1 is the layout div, and 2 to 4 are the timer
        /// panels.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent(System.Web.UI.Control __ctrl) {
            System.Web.UI.WebControls.HiddenField @__ctrl1 = this.@__BuildControlHiddenFieldKeyPadEntry();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 659 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // The hidden field is added first. Its ClientID is therefore available when the script
            // is written, which happens before the layout div renders.
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line 56 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControl__control2();
            
            #line default
            #line hidden
            
            #line 56 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line 616 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.UpdatePanel @__ctrl3 = this.@__BuildControlUpdatePanelAutoPostBackDisplayAndRightSide();
            
            #line default
            #line hidden
            
            #line 616 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line 625 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.UpdatePanel @__ctrl4 = this.@__BuildControlUpdatePanelAutoPostBack();
            
            #line default
            #line hidden
            
            #line 625 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__parser.AddParsedSubObject(@__ctrl4);
            
            #line 635 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            System.Web.UI.UpdatePanel @__ctrl5 = this.@__BuildControlUpdateDisplayAutoPostBack();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl5);
            // From this point the delegate below renders the children instead of the default child
            // loop. Adding or reordering children without updating the indices there drops or
            // misplaces output.
            __ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent));
        }

        /// <summary>
        /// Writes the content. The hidden field comes first, then the inline script, then the
        /// layout and the three timer panels.
        /// </summary>
        private void @__RenderContent(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n\r\n\r\n");
            
            #line 56 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // Index 0 is the hidden field. It is emitted before the script that looks it up by ID.
            parameterContainer.Controls[0].RenderControl(@__w);
            
            #line default
            #line hidden
            // Every script identifier is suffixed with a ClientID. Two copies of this markup on
            // one page would then get separate functions and flags rather than sharing them.
            @__w.Write("\r\n\r\n\r\n<script type=\"text/javascript\">\r\n    var alreadyPressed");
            
            #line 681 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__w.Write(HiddenFieldKeyPadEntry.ClientID);
            
            #line default
            #line hidden
            @__w.Write(" = false;\r\n\r\n    function addKeyToHiddenfield");
            
            #line 683 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__w.Write(HiddenFieldKeyPadEntry.ClientID);
            
            #line default
            #line hidden
            @__w.Write("(key, entry) {\r\n\r\n        document.getElementById(\'");
            
            #line 685 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // Each key press appends the key to the hidden field's value. For example, pressing 1,
            // 2, 3 leaves "123", which is sent with the next postback.
            @__w.Write(HiddenFieldKeyPadEntry.ClientID);
            
            #line default
            #line hidden
            @__w.Write("\').value += key;\r\n        SetDisplayLabel");
            
            #line 686 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__w.Write(HiddenFieldKeyPadEntry.ClientID);
            
            #line default
            #line hidden
            // The middle of the script is 933 units of the string resource starting at offset 282.
            // It continues straight after the literal that ends at offset 282.
            base.WriteUTF8ResourceString(@__w, 282, 933, true);
            
            #line 686 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__w.Write(HiddenFieldKeyPadEntry.ClientID);
            
            #line default
            #line hidden
            @__w.Write("();\r\n    });\r\n\r\n\r\n    function SetDisplayLabel");
            
            #line 690 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__w.Write(HiddenFieldKeyPadEntry.ClientID);
            
            #line default
            #line hidden
            @__w.Write("() {\r\n        var value = document.getElementById(\'");
            
            #line 691 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__w.Write(HiddenFieldKeyPadEntry.ClientID);
            
            #line default
            #line hidden
            @__w.Write("\').value;\r\n        var text = ($(document.getElementById(\'");
            
            #line 692 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__w.Write(ZoneStatusLabel.ClientID);
            
            #line default
            #line hidden
            // The replace call strips a trailing run of digits from the label before the value is
            // appended. For example, a label "Code 12" with the value "123" becomes "Code 123",
            // not "Code 12123".
            @__w.Write("\')).text());\r\n        text = text.replace(/[0-9]+$/g, \'\');\r\n        //if" +
                    " (console) console.log(\'text : \' + text);\r\n        $(document.getElementById(" +
                    "\'");
            
            #line 695 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__w.Write(ZoneStatusLabel.ClientID);
            
            #line default
            #line hidden
            @__w.Write("\')).text(text + value);\r\n        //$(document.getElementById(\'");
            
            #line 696 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__w.Write(ZoneStatusLabel.ClientID);
            
            #line default
            #line hidden
            @__w.Write("\')).text(text + value.replace(/[0-9]+$/g, \'#\')); //display # instead of c" +
                    "ode (globaly)\r\n\r\n    }\r\n\r\n    function updateLabel");
            
            #line 700 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // updateLabel is suffixed with the label's ClientID, not the hidden field's. Server
            // code that calls it has to build the name from ZoneStatusLabel.ClientID.
            @__w.Write(ZoneStatusLabel.ClientID);
            
            #line default
            #line hidden
            @__w.Write("(display) {\r\n        if (typeof console !== \'undefined\') console.log(\'updating zone label....\' + di" +
                    "splay);\r\n        $(document.getElementById(\'");
            
            #line 701 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            @__w.Write(ZoneStatusLabel.ClientID);
            
            #line default
            #line hidden
            @__w.Write("\')).text(display);\r\n    }\r\n\r\n\r\n</script>\r\n\r\n");
            
            #line 59 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // Index 1 is the layout div with the keypad and panels. It renders after the script,
            // so by then the script's functions are already defined.
            parameterContainer.Controls[1].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n\r\n\r\n");
            
            #line 622 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // Indices 2 to 4 are the three timer panels. They follow the same order as in
            // __BuildControlContent.
            parameterContainer.Controls[2].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n\r\n\r\n");
            
            #line 631 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            parameterContainer.Controls[3].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n\r\n");
            
            #line 640 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            parameterContainer.Controls[4].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n\r\n");
        }

        /// <summary>
        /// Builds the page tree. The master page file has to be set before any content template is
        /// registered, because each template is keyed by the ID of a placeholder in that master.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(mobile_assistants_alarmzones_alarmzone_aspx @__ctrl) {
            
            #line 1 "D:\software\OTCBroker\OTCBroker\MasterPages\Bootstrap.master"
            ((System.Web.UI.Page)(@__ctrl)).MasterPageFile = "~/MasterPages/Bootstrap.master";
            
            #line default
            #line hidden
            // The button captions read global resources and are converted with
            // CultureInfo.CurrentCulture. Calling InitializeCulture here, before the content
            // templates are registered, lets an override choose the culture before those lookups
            // run.
            this.InitializeCulture();
            // The names "head" and "ContentPlaceHolder" must match ContentPlaceHolder IDs in
            // Bootstrap.master. If a name does not match, that content has no placeholder to go
            // into.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 665 "D:\software\OTCBroker\OTCBroker\mobile\Assistants\AlarmZones\AlarmZone.aspx"
            // Only whitespace lies between the Content blocks, so this literal holds no markup.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
            
            #line default
            #line hidden
        }

        /// <summary>
        /// The order here matters. The string-resource pointer must be set before the tree is
        /// built, because the tree creates a literal from resource offsets. File dependencies are
        /// added after the tree exists.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // CreateResourceBasedLiteralControl and WriteUTF8ResourceString read slices of this
            // resource. Without the pointer, those slices have nothing to read from.
            this.SetStringResourcePointer(mobile_assistants_alarmzones_alarmzone_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(mobile_assistants_alarmzones_alarmzone_aspx.@__fileDependencies);
            // Request validation then applies to form, query string and cookie values that this
            // page reads later, including the keypad hidden field.
            this.Request.ValidateInput();
        }

        /// <summary>
        /// The page framework uses this fixed value to identify the page type. Leave it unchanged
        /// when editing.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return 811342994;
        }

        /// <summary>
        /// Requests are handled by the base page pipeline without change.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
