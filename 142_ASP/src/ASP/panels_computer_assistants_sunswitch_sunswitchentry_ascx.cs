namespace ASP {
    using System;
    using System.Globalization;
    using System.Resources;
    using System.Web;
    using System.Web.Configuration;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.Profile;
    using System.Web.Script.Serialization;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.Caching;
    
    
    /// <summary>
    /// Inherits from Panels_Computer_Assistants_Sunswitch_SunswitchEntry, which supplies every
    /// field assigned below (entryNameLabel, Monday, SpanMonday, PanelTue and the rest) and the
    /// ButtonGotoConfig_OnClick handler. None of these is declared in this class, so renaming one
    /// in the base class breaks the builders that assign or wire it.
    /// </summary>
    public class panels_computer_assistants_sunswitch_sunswitchentry_ascx : global::Panels_Computer_Assistants_Sunswitch_SunswitchEntry {
        #pragma warning disable 219
        /// <summary>
        /// Static, so it is shared by all instances of this type. It is false until the first
        /// constructor has run, which loads the string resource; every later instance skips that
        /// load and reuses the stored value.
        /// </summary>
        private static bool __initialized;
        #pragma warning restore 219
        /// <summary>
        /// Holds the object returned by ReadStringResource. FrameworkInitialize hands it to
        /// SetStringResourcePointer, and every CreateResourceBasedLiteralControl call in the
        /// builders reads its slices from that same object.
        /// </summary>
        private static object __stringResource;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_sunswitch_sunswitchentry_ascx() {
            // Records the app-relative path of the markup this control is built from. The
            // framework uses it as the control's own location, for example when it resolves
            // relative paths.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx";
            // Only the first instance of the type enters this block; afterwards the flag stays
            // true for the life of the loaded type.
            if ((ASP.panels_computer_assistants_sunswitch_sunswitchentry_ascx.__initialized == false)) {
                // The resource is read before the flag is set. If ReadStringResource throws, the
                // flag stays false and the next constructor tries again.
                ASP.panels_computer_assistants_sunswitch_sunswitchentry_ascx.__stringResource = this.ReadStringResource();
                ASP.panels_computer_assistants_sunswitch_sunswitchentry_ascx.__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlentryNameLabel() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            // Each builder reads the activator once into a local and uses it only as a switch
            // between two ways of creating the control. When it is non-null, the instance comes
            // from GetService; when it is null, a plain constructor call is used.
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                // A direct cast is used, so a service that returns some other type throws
                // InvalidCastException here. A null result leaves @__ctrl null, and the next
                // member access fails.
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                // Reached only when no activator is configured; this is the ordinary path with no
                // dependency resolution.
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            // Assigning the inherited field before the ID and skin are set means code-behind sees
            // the same object the tree holds. Dropping this line would leave entryNameLabel null
            // in the base class.
            this.entryNameLabel = @__ctrl;
            
            #line default
            #line hidden
            // The page's stylesheet skin is applied first, so any property set after it (the ID
            // here, CssClass and Text in the day labels) takes precedence over values from the
            // skin.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // This ID is what FindControl and the client-side id are based on. Code or script that
            // looks the label up by name depends on the exact string.
            @__ctrl.ID = "entryNameLabel";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control2() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider1 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider1 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The label carries the same daySpan class as its wrapping span, so styles aimed at
            // that class match both the outer span and the inner label element.
            @__ctrl.CssClass = "daySpan";
            // The text is looked up in the global resource class "Resource" under DAY_SHORT_MONDAY
            // for the current UI culture. If the lookup yields null, Convert.ToString returns an
            // empty string, so the circle renders with no text instead of throwing.
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_MONDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanMonday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.SpanMonday = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "SpanMonday";
            // HTML controls have no CssClass property, so the class is written as a raw attribute,
            // producing class="daySpan" on the span tag.
            @__ctrl.Attributes["class"] = "daySpan";
            // AddParsedSubObject appends to the span's Controls collection in call order. The
            // three calls below therefore give: leading whitespace, label, trailing whitespace.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // These literals copy the markup's line breaks and indentation into the output
            // verbatim. They carry no controls, but removing them changes the rendered whitespace
            // between elements.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                            "));
            global::System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControl__control2();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlMonday() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider2 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider2 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.Monday = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Monday";
            // All seven circles share the DayCircle class. Only the ID and the resource key of the
            // inner label differ between the seven Panel builders.
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            // Builds the nested span, which in turn builds its label, so one call here creates the
            // whole three-level Panel > span > Label chain for the day.
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.__BuildControlSpanMonday();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control3() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider3 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider3 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            // A missing or null resource entry gives an empty string here, as for Monday; the
            // Panel and span are still rendered.
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_TUESDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanTuesday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.SpanTuesday = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "SpanTuesday";
            @__ctrl.Attributes["class"] = "daySpan";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                            "));
            global::System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControl__control3();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelTue() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider4 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider4 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.PanelTue = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelTue";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            // The child span is built after the Panel's skin and ID are set and after the leading
            // whitespace literal, keeping whitespace, span and trailing whitespace in markup
            // order.
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.__BuildControlSpanTuesday();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control4() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider5 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider5 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_WEDNESDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanWednesday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.SpanWednesday = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "SpanWednesday";
            @__ctrl.Attributes["class"] = "daySpan";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                            "));
            global::System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControl__control4();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelWed() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider6 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider6 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.PanelWed = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelWed";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.__BuildControlSpanWednesday();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control5() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider7 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider7 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_THURSDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanThursday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.SpanThursday = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "SpanThursday";
            @__ctrl.Attributes["class"] = "daySpan";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                            "));
            global::System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControl__control5();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelThu() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider8 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider8 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.PanelThu = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelThu";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.__BuildControlSpanThursday();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control6() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider9 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider9 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_FRIDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanFriday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.SpanFriday = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "SpanFriday";
            @__ctrl.Attributes["class"] = "daySpan";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                            "));
            global::System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControl__control6();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelFri() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider10 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider10 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.PanelFri = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelFri";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.__BuildControlSpanFriday();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control7() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider11 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider11 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_SATURDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanSaturday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.SpanSaturday = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "SpanSaturday";
            @__ctrl.Attributes["class"] = "daySpan";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                            "));
            global::System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControl__control7();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelSat() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider12 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider12 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.PanelSat = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelSat";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.__BuildControlSpanSaturday();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control8() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider13 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider13 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_SUNDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanSunday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.SpanSunday = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "SpanSunday";
            @__ctrl.Attributes["class"] = "daySpan";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                            "));
            global::System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControl__control8();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelSun() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider14 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider14 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.PanelSun = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelSun";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.__BuildControlSpanSunday();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder __BuildControlTimePalceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            global::System.IServiceProvider serviceProvider15 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider15 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.TimePalceHolder = @__ctrl;
            
            #line default
            #line hidden
            // The ID keeps the spelling "TimePalceHolder"; the field name and any lookup by ID
            // must use the same string.
            @__ctrl.ID = "TimePalceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx __BuildControlButtonGotoConfig() {
            usercontrols_button_ascx @__ctrl;
            global::System.IServiceProvider serviceProvider16 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider16 != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.ButtonGotoConfig = @__ctrl;
            
            #line default
            #line hidden
            // User controls are initialized against the page instead of being skinned. This is
            // done before any property is set, so the button is prepared before it receives
            // values.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonGotoConfig";
            @__ctrl.Symbol = "tmi-settings";
            // Height and Width are both 40, which makes the button square.
            @__ctrl.Height = 40;
            @__ctrl.Width = 40;
            @__ctrl.SymbolColor = "blue";
            // The client-side click runs event.stopPropagation(), so the browser click does not
            // bubble up to enclosing elements and trigger any click handling they have.
            @__ctrl.OnClientClick = "event.stopPropagation();";
            // Wires the server-side Click to the inherited ButtonGotoConfig_OnClick, so the
            // handler runs on postback when this button raises Click. The subscription is made in
            // every build, and each instance gets its own handler.
            @__ctrl.Click += new global::System.EventHandler(this.ButtonGotoConfig_OnClick);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField __BuildControlentryNameHidden() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider serviceProvider17 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider17 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.entryNameHidden = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "entryNameHidden";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private mobile_usercontrols_timeswitchstatus_ascx __BuildControlsunStatus() {
            mobile_usercontrols_timeswitchstatus_ascx @__ctrl;
            global::System.IServiceProvider serviceProvider18 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider18 != null)) {
                @__ctrl = ((mobile_usercontrols_timeswitchstatus_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(mobile_usercontrols_timeswitchstatus_ascx))));
            }
            else {
                @__ctrl = new mobile_usercontrols_timeswitchstatus_ascx();
            }
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.sunStatus = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "sunStatus";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control9() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider19 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider19 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SUNSWITCH_MORNING"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControltooltipText() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.tooltipText = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "tooltipText";
            @__ctrl.Attributes["class"] = "tooltiptext";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_bootstrapbutton_ascx __BuildControl__control10() {
            usercontrols_bootstrapbutton_ascx @__ctrl;
            global::System.IServiceProvider serviceProvider20 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider20 != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Icon = "tmi-cancel";
            @__ctrl.IconColor = "red";
            // Text is empty, so the button shows only the red tmi-cancel icon.
            @__ctrl.Text = "";
            // On click, the browser calls sunRiseOff with the clicked element wrapped by $(...).
            // No server-side handler is attached to this button.
            @__ctrl.ClientClick = "sunRiseOff($(this));";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control11() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider21 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider21 != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SUNSWITCH_EVENING"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpan1() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.Span1 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "Span1";
            @__ctrl.Attributes["class"] = "tooltiptext";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_bootstrapbutton_ascx __BuildControl__control12() {
            usercontrols_bootstrapbutton_ascx @__ctrl;
            global::System.IServiceProvider serviceProvider22 = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider22 != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Icon = "tmi-cancel";
            @__ctrl.IconColor = "red";
            @__ctrl.Text = "";
            @__ctrl.ClientClick = "sunSetOff($(this));";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlsunSwitchEntryDiv() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 1 "Panels/Computer/Assistants/Sunswitch/SunswitchEntry.ascx"
            this.sunSwitchEntryDiv = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "sunSwitchEntryDiv";
            @__ctrl.Attributes["class"] = "sunSwitchDetails col-xs-12";
            // The inline style hides the whole block when it first renders. It becomes visible
            // only if something later changes this style on the server or in the browser.
            @__ctrl.Attributes["style"] = "display: none";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // This literal opens div.hiddenEntry, and the next literal but one closes it, so
            // entryNameHidden ends up inside that wrapper. The two literals must stay on either
            // side of the hidden field.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        \r\n        <div class=\"hiddenEntry\">\r\n    "));
            global::System.Web.UI.WebControls.HiddenField __ctrl1 = this.__BuildControlentryNameHidden();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n</div>\r\n        \r\n        \r\n        \r\n        "));
            mobile_usercontrols_timeswitchstatus_ascx __ctrl2 = this.__BuildControlsunStatus();
            @__parser.AddParsedSubObject(__ctrl2);
            // This literal opens the morning column and a centered inner div that are not closed
            // until the literal after tooltipText. The morning label, the resource slice and the
            // tooltip span all render inside them.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        \r\n        \r\n        <div class=\"col-xs-6 up\" style=\"overflow: hidden\">\r\n            <div class=\"text-center mt-3 mb-3\">\r\n                "));
            global::System.Web.UI.WebControls.Label __ctrl3 = this.__BuildControl__control9();
            @__parser.AddParsedSubObject(__ctrl3);
            // Adds the resource slice that starts at offset 0 and is 746 characters long. Each
            // next slice begins where the previous one ended: 0+746=746, 746+553=1299,
            // 1299+845=2144, 2144+431=2575, 2575+450=3025, 3025+709=3734. Together they cover the
            // block 0 to 3734 with no gap or overlap.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 746, true));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl4 = this.__BuildControltooltipText();
            @__parser.AddParsedSubObject(__ctrl4);
            // This literal closes the elements opened before the morning label and opens a div
            // with class w-10 align-left, which holds the morning cancel button.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <span class=\"sunRiseSpan ml-2\"></span>\r\n            </div>\r\n        </div>\r\n        <div class=\"w-10 align-left\">\r\n            "));
            usercontrols_bootstrapbutton_ascx __ctrl5 = this.__BuildControl__control10();
            @__parser.AddParsedSubObject(__ctrl5);
            // Offsets 746 to 1299 (553 characters) follow the morning cancel button and come
            // before the evening label.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(746, 553, true));
            global::System.Web.UI.WebControls.Label __ctrl6 = this.__BuildControl__control11();
            @__parser.AddParsedSubObject(__ctrl6);
            // Offsets 1299 to 2144 (845 characters) sit between the evening label and the Span1
            // tooltip.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(1299, 845, true));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl7 = this.__BuildControlSpan1();
            @__parser.AddParsedSubObject(__ctrl7);
            // The closing tags here end elements that were opened in the resource slices. Changing
            // the slice offsets without matching these tags would unbalance the HTML.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        <span class=\"sunSetSpan ml-5\"></span>\r\n                    </div>\r\n                </div>\r\n\r\n                <div class=\"w-10 align-right\">\r\n                    "));
            usercontrols_bootstrapbutton_ascx __ctrl8 = this.__BuildControl__control12();
            @__parser.AddParsedSubObject(__ctrl8);
            // Offsets 2144 to 2575 (431 characters) close the details block's contents after the
            // evening cancel button; 2575 is where the top-level tree's first slice begins.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(2144, 431, true));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(panels_computer_assistants_sunswitch_sunswitchentry_ascx __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            // Offsets 2575 to 3025 (450 characters) come before the name label in the output.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(2575, 450, true));
            global::System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControlentryNameLabel();
            @__parser.AddParsedSubObject(__ctrl1);
            // This literal begins with </div>, whose opening tag is not in it, so entryNameLabel
            // renders inside an element opened earlier in the output. The literal then opens the
            // nested containers that hold the seven circles.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n        \r\n\r\n        <div class=\"align-left m-3\">\r\n            \r\n            <div class=\"inline-center\">\r\n                <div class=\"days\">\r\n                    "));
            // The circles are added Monday through Sunday, with one whitespace literal between
            // them. Reordering these calls changes the order of the days on screen.
            global::System.Web.UI.WebControls.Panel __ctrl2 = this.__BuildControlMonday();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.Panel __ctrl3 = this.__BuildControlPanelTue();
            @__parser.AddParsedSubObject(__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.Panel __ctrl4 = this.__BuildControlPanelWed();
            @__parser.AddParsedSubObject(__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.Panel __ctrl5 = this.__BuildControlPanelThu();
            @__parser.AddParsedSubObject(__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.Panel __ctrl6 = this.__BuildControlPanelFri();
            @__parser.AddParsedSubObject(__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.Panel __ctrl7 = this.__BuildControlPanelSat();
            @__parser.AddParsedSubObject(__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.Panel __ctrl8 = this.__BuildControlPanelSun();
            @__parser.AddParsedSubObject(__ctrl8);
            // This literal closes the three divs opened before Monday (days, inline-center,
            // align-left m-3), so the placeholder renders outside the circle group.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            </div>\r\n        </div>\r\n        "));
            global::System.Web.UI.WebControls.PlaceHolder __ctrl9 = this.__BuildControlTimePalceHolder();
            @__parser.AddParsedSubObject(__ctrl9);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"align-right\">\r\n            "));
            usercontrols_button_ascx __ctrl10 = this.__BuildControlButtonGotoConfig();
            @__parser.AddParsedSubObject(__ctrl10);
            // This literal closes the align-right div around the button and one more enclosing
            // div, so the details block renders after the whole header section.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    \r\n    "));
            // The details block and all its children are built last among the controls. Its hidden
            // style does not stop the server from building and processing it.
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl11 = this.__BuildControlsunSwitchEntryDiv();
            @__parser.AddParsedSubObject(__ctrl11);
            // The final slice, offsets 3025 to 3734 (709 characters), ends the control's markup.
            // 3734 is the largest end offset used by any slice.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(3025, 709, true));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base setup runs first, so whatever the base class prepares is in place before
            // the resource pointer is set and any child is added.
            base.FrameworkInitialize();
            // This must run before __BuildControlTree, because every
            // CreateResourceBasedLiteralControl call in the builders reads from the resource set
            // here. It uses the static object that the first constructor loaded.
            this.SetStringResourcePointer(ASP.panels_computer_assistants_sunswitch_sunswitchentry_ascx.__stringResource, 0);
            // Passes this instance as the root, so all child controls, fields and event wiring
            // belong to the current control.
            this.__BuildControlTree(this);
        }
    }
}
