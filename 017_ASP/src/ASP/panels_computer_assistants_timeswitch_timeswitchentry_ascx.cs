/*
 * Builds the server-side control tree for one time-switch entry. The tree is a user control whose
 * only child is an UpdatePanel, and that panel's content template builds a main div. The div holds
 * a hidden status overlay, a hidden field, a left column with a calendar slot, seven weekday
 * circles, a settings icon, a hidden configuration button and a description label, then text from
 * a shared string resource and an empty icon placeholder. FrameworkInitialize drives the build: it
 * points the control at the string resource the constructor reads once, then calls
 * __BuildControlTree, and each __BuildControl method nests its result under its caller. Each
 * builder for a named control also stores that control in an inherited member, so the base class
 * can read and change it once the tree exists. WebControls types and nested user controls come
 * from WebObjectActivatorStandIn.WebObjectActivator when it is set, while plain HTML elements are
 * always made with new.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// Derives from Panels_Computer_Assistants_Schaltuhr_TimeSwitchEntry and adds only the
    /// construction of the markup tree. The members it assigns, such as fullName, TimeStatus, the
    /// day spans and panels, and the ButtonCfg_OnClick handler it wires up, are all inherited.
    /// </summary>
    public class panels_computer_assistants_timeswitch_timeswitchentry_ascx : global::Panels_Computer_Assistants_Schaltuhr_TimeSwitchEntry {
        
        #pragma warning disable 1591
        
        
        /// <summary>
        /// Shared by every instance of this type: false until the first constructor has finished
        /// reading the string resource, after which later instances skip the read.
        /// </summary>
        private static bool __initialized;
        
        /// <summary>
        /// Holds the string resource read once per type. FrameworkInitialize passes it to
        /// SetStringResourcePointer, so CreateResourceBasedLiteralControl in __BuildControlDivMain
        /// can take its literal text from it.
        /// </summary>
        private static object __stringResource;
        
        /// <summary>
        /// Sets the virtual path and loads the shared string resource on first construction. It
        /// builds no child controls; that waits until FrameworkInitialize runs.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_timeswitch_timeswitchentry_ascx() {
            // Names the markup file this control stands for, so paths relative to this control
            // resolve against that file's folder.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/TimeSwitch/TimeSwitchEntry.ascx";
            // Only the first instance reads the resource. The flag is set after the read, so if
            // ReadStringResource throws, the flag stays false and the next instance tries again.
            if ((panels_computer_assistants_timeswitch_timeswitchentry_ascx.__initialized == false)) {
                panels_computer_assistants_timeswitch_timeswitchentry_ascx.__stringResource = this.ReadStringResource();
                panels_computer_assistants_timeswitch_timeswitchentry_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the label on the centered line of the status overlay. The base class reaches it
        /// through fullName, and it starts with no text.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlfullName() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            // With an activator registered, the label is requested from it as a service and cast
            // straight to Label, so the activator must return that type. Without one, a new Label
            // is constructed. Every builder for a WebControls or user control type below makes the
            // same choice.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            // The member is assigned before any property is set, so the base class holds the very
            // instance that is added to the tree.
            this.fullName = @__ctrl;
            // The page's stylesheet skin is applied before the properties that follow are set, so
            // any value assigned after this call takes precedence over the skin's value.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "fullName";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the nested time-switch status user control that sits under the name in the
        /// overlay, and stores it in the inherited TimeStatus member.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private ASP.mobile_usercontrols_timeswitchstatus_ascx __BuildControlTimeStatus() {
            ASP.mobile_usercontrols_timeswitchstatus_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((ASP.mobile_usercontrols_timeswitchstatus_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.mobile_usercontrols_timeswitchstatus_ascx))));
            }
            else {
                @__ctrl = new ASP.mobile_usercontrols_timeswitchstatus_ascx();
            }
            this.TimeStatus = @__ctrl;
            // InitializeAsUserControl attaches the nested control to this page so that it builds
            // its own child tree. This happens before its ID is assigned.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "TimeStatus";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the overlay div. Its content, in order, is the fullName label inside a
        /// text-center div, a clearsmallSpace spacer div, and then the TimeStatus control, with
        /// literal markup between them.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControltimeStatusContainer() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // HTML elements skip the activator entirely and are always created with new, with the
            // tag name passed in.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.timeStatusContainer = @__ctrl;
            @__ctrl.ID = "timeStatusContainer";
            // The inline style places the overlay absolutely, 35px down from its positioned
            // ancestor, above siblings with z-index 100 and on a black background. display: none
            // keeps it hidden until that style is changed.
            @__ctrl.Attributes.Add("style", "position: absolute; top: 35px; left: 0px; z-index: 100; background: black; display: none;padding-top: 5px");
            // Children are added through IParserAccessor in markup order. That order is the order
            // they render in, so reordering these calls changes the emitted HTML.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <div class=\"text-center\">\r\n            "));
            global::System.Web.UI.WebControls.Label fullName1;
            fullName1 = this.__BuildControlfullName();
            @__parser.AddParsedSubObject(fullName1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                \r\n            </div>\r\n            <div class=\"clearsmallSpace\"></div>\r\n            "));
            ASP.mobile_usercontrols_timeswitchstatus_ascx TimeStatus1;
            TimeStatus1 = this.__BuildControlTimeStatus();
            @__parser.AddParsedSubObject(TimeStatus1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Hidden field stored in HiddenFieldTimeSwitchName. Its value round-trips through the
        /// browser on postback. It gets no value here, so it posts back empty until something sets
        /// it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField __BuildControlHiddenFieldTimeSwitchName() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.HiddenFieldTimeSwitchName = @__ctrl;
            @__ctrl.ID = "HiddenFieldTimeSwitchName";
            return @__ctrl;
        }
        
        /// <summary>
        /// Empty span stored in ImageCalendar. Because Visible is false it renders nothing at all,
        /// not even its own tag, until Visible is set to true.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlImageCalendar() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.ImageCalendar = @__ctrl;
            @__ctrl.ID = "ImageCalendar";
            @__ctrl.Visible = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Wraps ImageCalendar in a div with class calendar. This div always renders, even while
        /// the span inside it is invisible.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlcalendarDiv() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.calendarDiv = @__ctrl;
            @__ctrl.ID = "calendarDiv";
            @__ctrl.Attributes.Add("class", "calendar");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl ImageCalendar1;
            ImageCalendar1 = this.__BuildControlImageCalendar();
            @__parser.AddParsedSubObject(ImageCalendar1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Label with Monday's short day name. Unlike the named controls, it is stored in no
        /// member, so it can be reached only through SpanMonday's child controls.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control3() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            // Looks up key DAY_SHORT_MONDAY in the global resource class Resource and converts it
            // with the current culture. If the lookup yields null, Convert.ToString returns an
            // empty string, and the label shows nothing.
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "DAY_SHORT_MONDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Span with class daySpan around Monday's label, stored in SpanMonday.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanMonday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanMonday = @__ctrl;
            @__ctrl.ID = "SpanMonday";
            @__ctrl.Attributes.Add("class", "daySpan");
            global::System.Web.UI.WebControls.Label __control3;
            __control3 = this.__BuildControl__control3();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__control3);
            // Only Monday's span gets this trailing space after its label. The other six day spans
            // end right after the label, so their markup differs by that one character.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Circle panel for Monday. Its ID is "Monday", while the other six use the PanelTue,
        /// PanelWed and similar form, so any lookup by ID must use these exact strings.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlMonday() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.Monday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Monday";
            // A Panel renders as a div. CssClass DayCircle is set after the skin, so it replaces
            // any class the skin assigns.
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl SpanMonday1;
            SpanMonday1 = this.__BuildControlSpanMonday();
            @__parser.AddParsedSubObject(SpanMonday1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Tuesday's short-name label, built the same way as Monday's but read from key
        /// DAY_SHORT_TUESDAY. It is kept in no member.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control4() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "DAY_SHORT_TUESDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Span stored in SpanTuesday. It holds only the label, with no literal after it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanTuesday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanTuesday = @__ctrl;
            @__ctrl.ID = "SpanTuesday";
            @__ctrl.Attributes.Add("class", "daySpan");
            global::System.Web.UI.WebControls.Label __control4;
            __control4 = this.__BuildControl__control4();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__control4);
            return @__ctrl;
        }
        
        /// <summary>
        /// Tuesday's circle, stored in PanelTue. It places SpanTuesday between two whitespace
        /// literals, so its nesting matches Monday's.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelTue() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelTue = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelTue";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl SpanTuesday1;
            SpanTuesday1 = this.__BuildControlSpanTuesday();
            @__parser.AddParsedSubObject(SpanTuesday1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Wednesday's short-name label, read from key DAY_SHORT_WEDNESDAY. Like the other day
        /// labels, it is reachable only through its parent span.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control5() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "DAY_SHORT_WEDNESDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Span stored in SpanWednesday, with class daySpan, holding Wednesday's label.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanWednesday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanWednesday = @__ctrl;
            @__ctrl.ID = "SpanWednesday";
            @__ctrl.Attributes.Add("class", "daySpan");
            global::System.Web.UI.WebControls.Label __control5;
            __control5 = this.__BuildControl__control5();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__control5);
            return @__ctrl;
        }
        
        /// <summary>
        /// Wednesday's circle, stored in PanelWed. Its class DayCircle is applied after the skin,
        /// as for the other days.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelWed() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelWed = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelWed";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl SpanWednesday1;
            SpanWednesday1 = this.__BuildControlSpanWednesday();
            @__parser.AddParsedSubObject(SpanWednesday1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Thursday's short-name label, read from key DAY_SHORT_THURSDAY. Its CssClass daySpan
        /// matches the class on the span around it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control6() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "DAY_SHORT_THURSDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Span stored in SpanThursday around Thursday's label.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanThursday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanThursday = @__ctrl;
            @__ctrl.ID = "SpanThursday";
            @__ctrl.Attributes.Add("class", "daySpan");
            global::System.Web.UI.WebControls.Label __control6;
            __control6 = this.__BuildControl__control6();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__control6);
            return @__ctrl;
        }
        
        /// <summary>
        /// Thursday's circle, stored in PanelThu.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelThu() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelThu = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelThu";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl SpanThursday1;
            SpanThursday1 = this.__BuildControlSpanThursday();
            @__parser.AddParsedSubObject(SpanThursday1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Friday's short-name label, read from key DAY_SHORT_FRIDAY. An empty resource result
        /// leaves the circle with no visible text.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control7() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "DAY_SHORT_FRIDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Span stored in SpanFriday around Friday's label.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanFriday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanFriday = @__ctrl;
            @__ctrl.ID = "SpanFriday";
            @__ctrl.Attributes.Add("class", "daySpan");
            global::System.Web.UI.WebControls.Label __control7;
            __control7 = this.__BuildControl__control7();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__control7);
            return @__ctrl;
        }
        
        /// <summary>
        /// Friday's circle, stored in PanelFri.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelFri() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelFri = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelFri";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl SpanFriday1;
            SpanFriday1 = this.__BuildControlSpanFriday();
            @__parser.AddParsedSubObject(SpanFriday1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Saturday's short-name label, read from key DAY_SHORT_SATURDAY.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control8() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "DAY_SHORT_SATURDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Span stored in SpanSaturday around Saturday's label.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanSaturday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanSaturday = @__ctrl;
            @__ctrl.ID = "SpanSaturday";
            @__ctrl.Attributes.Add("class", "daySpan");
            global::System.Web.UI.WebControls.Label __control8;
            __control8 = this.__BuildControl__control8();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__control8);
            return @__ctrl;
        }
        
        /// <summary>
        /// Saturday's circle, stored in PanelSat.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelSat() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelSat = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelSat";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl SpanSaturday1;
            SpanSaturday1 = this.__BuildControlSpanSaturday();
            @__parser.AddParsedSubObject(SpanSaturday1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Sunday's short-name label, read from key DAY_SHORT_SUNDAY. It is the last of the seven
        /// day labels.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control9() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "DAY_SHORT_SUNDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Span stored in SpanSunday around Sunday's label.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlSpanSunday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanSunday = @__ctrl;
            @__ctrl.ID = "SpanSunday";
            @__ctrl.Attributes.Add("class", "daySpan");
            global::System.Web.UI.WebControls.Label __control9;
            __control9 = this.__BuildControl__control9();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__control9);
            return @__ctrl;
        }
        
        /// <summary>
        /// Sunday's circle, stored in PanelSun. It is added last in the days row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPanelSun() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelSun = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelSun";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl SpanSunday1;
            SpanSunday1 = this.__BuildControlSpanSunday();
            @__parser.AddParsedSubObject(SpanSunday1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the days row, a div with class days. Each of the seven day panels comes from its
        /// own builder and is added Monday through Sunday, so the week renders starting with
        /// Monday.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldayDiv() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.dayDiv = @__ctrl;
            @__ctrl.ID = "dayDiv";
            @__ctrl.Attributes.Add("class", "days");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel Monday1;
            Monday1 = this.__BuildControlMonday();
            @__parser.AddParsedSubObject(Monday1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel PanelTue1;
            PanelTue1 = this.__BuildControlPanelTue();
            @__parser.AddParsedSubObject(PanelTue1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel PanelWed1;
            PanelWed1 = this.__BuildControlPanelWed();
            @__parser.AddParsedSubObject(PanelWed1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel PanelThu1;
            PanelThu1 = this.__BuildControlPanelThu();
            @__parser.AddParsedSubObject(PanelThu1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel PanelFri1;
            PanelFri1 = this.__BuildControlPanelFri();
            @__parser.AddParsedSubObject(PanelFri1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel PanelSat1;
            PanelSat1 = this.__BuildControlPanelSat();
            @__parser.AddParsedSubObject(PanelSat1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel PanelSun1;
            PanelSun1 = this.__BuildControlPanelSun();
            @__parser.AddParsedSubObject(PanelSun1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Div with class settings that holds only a static icon span. Its tmi-settings class
        /// matches ButtonCfg's Symbol, and nothing in this control attaches any handling to it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlsettingDiv() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.settingDiv = @__ctrl;
            @__ctrl.ID = "settingDiv";
            @__ctrl.Attributes.Add("class", "settings");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <span class=\"tmi-settings\"></span>\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the shared button user control, stored in ButtonCfg: a 25 by 25 blue button
        /// showing the tmi-settings symbol.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonCfg() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonCfg = @__ctrl;
            // The nested control is attached to the page first so it builds its own tree. Symbol,
            // Color, Width and Height are set on it afterwards.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonCfg";
            @__ctrl.Symbol = "tmi-settings";
            @__ctrl.Color = "Blue";
            @__ctrl.Width = 25;
            @__ctrl.Height = 25;
            // Clicks raise the inherited ButtonCfg_OnClick. The button sits inside a div styled
            // visibility: hidden in __BuildControlleftPanel, so it takes up space but stays unseen
            // unless that style changes.
            @__ctrl.Click += new global::System.EventHandler(this.ButtonCfg_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Description label placed in the desc div. It is stored in LabelDesc and stays empty
        /// until given text.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelDesc() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelDesc = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelDesc";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the left column in this order: the calendar div, the days row, the settings div,
        /// a hidden cfg div holding ButtonCfg, and a desc div holding LabelDesc. The cfg and desc
        /// divs exist only as literal markup, so no member refers to them.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlleftPanel() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.leftPanel = @__ctrl;
            @__ctrl.ID = "leftPanel";
            @__ctrl.Attributes.Add("class", "left");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl calendarDiv1;
            calendarDiv1 = this.__BuildControlcalendarDiv();
            @__parser.AddParsedSubObject(calendarDiv1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl dayDiv1;
            dayDiv1 = this.__BuildControldayDiv();
            @__parser.AddParsedSubObject(dayDiv1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        \r\n         "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl settingDiv1;
            settingDiv1 = this.__BuildControlsettingDiv();
            @__parser.AddParsedSubObject(settingDiv1);
            // This literal opens the cfg div with inline visibility: hidden. The literal after
            // ButtonCfg closes it.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        <div class=\"cfg\" style=\"visibility: hidden\">\r\n            "));
            global::ASP.usercontrols_button_ascx ButtonCfg1;
            ButtonCfg1 = this.__BuildControlButtonCfg();
            @__parser.AddParsedSubObject(ButtonCfg1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n        \r\n        \r\n\r\n        <div class=\"desc\">\r\n            "));
            global::System.Web.UI.WebControls.Label LabelDesc1;
            LabelDesc1 = this.__BuildControlLabelDesc();
            @__parser.AddParsedSubObject(LabelDesc1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n       \r\n\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Empty placeholder stored in PlaceHolderIcons. It renders no markup of its own, only
        /// whatever controls are added to it after the build.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderIcons() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderIcons = @__ctrl;
            @__ctrl.ID = "PlaceHolderIcons";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the entry's root div with class timeswitch-entry. Its content, in order, is the
        /// overlay, the hidden field, a cellshade div, the left column, text from the string
        /// resource, and the icon placeholder.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivMain() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivMain = @__ctrl;
            // Makes this user control the div's TemplateControl. The div is created inside the
            // UpdatePanel's template, so without this its relative paths would not resolve against
            // this control's file.
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivMain";
            @__ctrl.Attributes.Add("class", "timeswitch-entry");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    \r\n \r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl timeStatusContainer1;
            timeStatusContainer1 = this.__BuildControltimeStatusContainer();
            @__parser.AddParsedSubObject(timeStatusContainer1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n   \r\n\r\n    "));
            global::System.Web.UI.WebControls.HiddenField HiddenFieldTimeSwitchName1;
            HiddenFieldTimeSwitchName1 = this.__BuildControlHiddenFieldTimeSwitchName();
            @__parser.AddParsedSubObject(HiddenFieldTimeSwitchName1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    <div class=\"cellshade\" style=\"\">&nbsp;</div>\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl leftPanel1;
            leftPanel1 = this.__BuildControlleftPanel();
            @__parser.AddParsedSubObject(leftPanel1);
            // Adds 995 characters of literal markup, taken from offset 0 of the string resource
            // that FrameworkInitialize pointed at. That pointer must already be set when this
            // runs.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 995, true));
            global::System.Web.UI.WebControls.PlaceHolder PlaceHolderIcons1;
            PlaceHolderIcons1 = this.__BuildControlPlaceHolderIcons();
            @__parser.AddParsedSubObject(PlaceHolderIcons1);
            // The div this closed is opened in the resource text above, blank here: its close is
            // left out, or it would end the entry's own div and the list's panels around it.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Body of UpdatePanelEntry's content template. Each time the template is instantiated, it
        /// receives the panel's content container and builds DivMain into it. So DivMain and every
        /// member assigned beneath it are set during that call, not while __BuildControlTree runs.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control2(global::System.Web.UI.Control __ctrl
) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.HtmlControls.HtmlGenericControl DivMain1;
            DivMain1 = this.__BuildControlDivMain();
            @__parser.AddParsedSubObject(DivMain1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("        \r\n         "));
        }
        
        /// <summary>
        /// Builds UpdatePanelEntry, stored in the member of the same name. Its content comes from
        /// the template wrapped around __BuildControl__control2.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelEntry() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelEntry = @__ctrl;
            // The template delegate is bound to this instance, so the builders it calls store
            // their controls in this control's members.
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            @__ctrl.ID = "UpdatePanelEntry";
            // In Conditional mode, the panel re-renders during an asynchronous postback only when
            // the postback starts inside it or its Update method is called. It does not re-render
            // on every partial postback of the page.
            @__ctrl.UpdateMode = global::System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// Starts the build: it adds UpdatePanelEntry and a trailing line break as this control's
        /// only two children.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.panels_computer_assistants_timeswitch_timeswitchentry_ascx __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser;
            global::System.Web.UI.UpdatePanel UpdatePanelEntry1;
            @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            UpdatePanelEntry1 = this.__BuildControlUpdatePanelEntry();
            @__parser.AddParsedSubObject(UpdatePanelEntry1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
        }

        /// <summary>
        /// Hook that builds the control. The order is required: the base call first, then the
        /// resource pointer, then the tree. DivMain's resource-based literal reads through that
        /// pointer.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Points at the shared resource starting at offset 0. Offsets passed to
            // CreateResourceBasedLiteralControl count from this position.
            this.SetStringResourcePointer(panels_computer_assistants_timeswitch_timeswitchentry_ascx.__stringResource, 0);
            this.__BuildControlTree(this);
        }

        #pragma warning restore 1591
    }
}

#pragma warning restore 1591
