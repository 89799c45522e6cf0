namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.ComponentModel.DataAnnotations;
    using System.Web.DynamicData;
    using System.Web.ModelBinding;
    using System.Web.UI.WebControls.WebParts;
    using System.Runtime.CompilerServices;
    
    
    using System;

    using System.Web.UI.WebControls;


    using System.Web;








    using System.Globalization;

    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    using System.Web.Profile;

    using System.Web.UI;
    using System.Web;
    using System.Web.SessionState;
    

    using ASP;
    
    
    /// <summary>
    /// User control that renders one identity entry inside a config row: seven weekday circles from
    /// Monday to Sunday, an on/off switch with a status label, and a settings button. It derives
    /// from Panels_Computer_Assistants_IdentityManagement_IdentityEntry, which must declare every
    /// field assigned here and both click handlers.
    /// </summary>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class panels_computer_assistants_identitymanagement_identityentry_ascx : global::Panels_Computer_Assistants_IdentityManagement_IdentityEntry {
        
        /// <summary>
        /// Process-wide flag shared by every instance. It is set by the first construction and
        /// stays true until the application domain recycles.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Sets the app-relative path before anything else. Theme, skin and resource lookups for
        /// the child controls resolve against this path.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_identitymanagement_identityentry_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/IdentityManagement/IdentityEntry.ascx";
            // The check-then-set is not synchronized. Two concurrent first requests can both enter
            // the branch, which does no harm because the branch only stores true.
            if ((global::ASP.panels_computer_assistants_identitymanagement_identityentry_ascx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_identitymanagement_identityentry_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Builds the short Monday label. The same pattern repeats for each weekday label below.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control3() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            // When the runtime has an object activator, it supplies the instance so dependency
            // injection can take part. Otherwise the control is created directly. A custom
            // activator that returns null here would cause a NullReferenceException on the next
            // line.
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            // The skin is applied before CssClass and Text are set, so these explicit values
            // override anything the skin sets for the same properties.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            // The text comes from the global "Resource" file, using the current UI culture for the
            // lookup. Convert.ToString turns a missing resource (null) into an empty string, so
            // the day circle renders blank rather than throwing.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_MONDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Wraps the Monday label in a plain span with a fixed ID, so server code can reach it
        /// through SpanMonday.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSpanMonday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            // The field is assigned before the children are added, so it refers to this exact span
            // once the template has been instantiated.
            this.SpanMonday = @__ctrl;
            @__ctrl.ID = "SpanMonday";
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control3();
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            // Only Monday's span gets a trailing space literal; the other weekday spans end right
            // after their label. Changing this alters the rendered spacing of the first circle
            // only.
            @__parser.AddParsedSubObject(new LiteralControl(" "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Monday circle. Its ID is "Monday", while the other circles use the "PanelXxx"
        /// form, so code that looks up circles by ID must allow for both names.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlMonday() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.Monday = @__ctrl;
            // The skin is applied before CssClass is set, so "DayCircle" always wins over a skin
            // CssClass.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Monday";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The whitespace literals keep the markup indentation in the rendered HTML. They are
            // rendered as-is and affect inline spacing between elements.
            @__parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlSpanMonday();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control4() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_TUESDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Tuesday span. Unlike Monday's, it has no trailing space literal.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSpanTuesday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanTuesday = @__ctrl;
            @__ctrl.ID = "SpanTuesday";
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control4();
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            return @__ctrl;
        }
        
        /// <summary>
        /// Tuesday circle. The Wednesday to Sunday builders below follow the same shape with their
        /// own IDs, fields and resource keys.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlPanelTue() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelTue = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelTue";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlSpanTuesday();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control5() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_WEDNESDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSpanWednesday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanWednesday = @__ctrl;
            @__ctrl.ID = "SpanWednesday";
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control5();
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlPanelWed() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelWed = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelWed";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlSpanWednesday();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control6() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_THURSDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSpanThursday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanThursday = @__ctrl;
            @__ctrl.ID = "SpanThursday";
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control6();
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlPanelThu() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelThu = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelThu";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlSpanThursday();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control7() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_FRIDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSpanFriday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanFriday = @__ctrl;
            @__ctrl.ID = "SpanFriday";
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control7();
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlPanelFri() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelFri = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelFri";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlSpanFriday();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control8() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_SATURDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSpanSaturday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanSaturday = @__ctrl;
            @__ctrl.ID = "SpanSaturday";
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control8();
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlPanelSat() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelSat = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelSat";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlSpanSaturday();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control9() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "daySpan";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_SUNDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSpanSunday() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanSunday = @__ctrl;
            @__ctrl.ID = "SpanSunday";
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control9();
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlPanelSun() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelSun = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelSun";
            @__ctrl.CssClass = "DayCircle";
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlSpanSunday();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Container for the seven day circles, always added in Monday-to-Sunday order. The field
        /// is only set once the row template runs, not during construction.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlPanelDays() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PanelDays = @__ctrl;
            // This panel is built inside a template owned by EntryRow. Setting TemplateControl
            // ties it to this control, so lookups that go through the template control resolve
            // against this entry rather than the row control.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PanelDays";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "days");
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControlMonday();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel @__ctrl2;
            @__ctrl2 = this.@__BuildControlPanelTue();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel @__ctrl3;
            @__ctrl3 = this.@__BuildControlPanelWed();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel @__ctrl4;
            @__ctrl4 = this.@__BuildControlPanelThu();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel @__ctrl5;
            @__ctrl5 = this.@__BuildControlPanelFri();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel @__ctrl6;
            @__ctrl6 = this.@__BuildControlPanelSat();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Panel @__ctrl7;
            @__ctrl7 = this.@__BuildControlPanelSun();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// On/off switch for the entry. It is attached to the page through InitializeAsUserControl
        /// before any property is set, so its own initialization runs first and cannot overwrite
        /// the values below.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx @__BuildControlEntryActive() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.EntryActive = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "EntryActive";
            // Both states get the same width of 100, so the switch keeps a constant size when
            // toggled between the activated and deactivated texts.
            @__ctrl.OnWidth = 100;
            @__ctrl.OffWidth = 100;
            @__ctrl.OnText = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_ACTIVATED"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_DEACTIVATED"), global::System.Globalization.CultureInfo.CurrentCulture);
            // A toggle raises EntryActive_OnClick on this control. The handler is declared in the
            // base class, and renaming it requires changing this line too.
            @__ctrl.Click += new global::System.EventHandler(this.EntryActive_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Status label beside the switch. It has no text here, so it renders empty until code in
        /// the base class assigns one.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlActiveLabel() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.ActiveLabel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ActiveLabel";
            return @__ctrl;
        }
        
        /// <summary>
        /// Groups the switch and its label under the "status-Container" style. Like PanelDays, it
        /// is tied to this control through TemplateControl because it lives inside the row
        /// template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlEntryActivePanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.EntryActivePanel = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "status-Container";
            @__ctrl.ID = "EntryActivePanel";
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlEntryActive();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.@__BuildControlActiveLabel();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Settings button that opens identity editing. Its fixed 45 by 45 size and "tmi-settings"
        /// symbol are set after the button has been attached to the page.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlConfigIdentity() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ConfigIdentity = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigIdentity";
            @__ctrl.Symbol = "tmi-settings";
            @__ctrl.Width = 45;
            @__ctrl.Height = 45;
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_IDENTITY_EDIT"), global::System.Globalization.CultureInfo.CurrentCulture);
            // A click is routed to ConfigButton_OnClick, which is declared in the base class.
            @__ctrl.Click += new global::System.EventHandler(this.ConfigButton_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the row template in this order: day circles, the status container, then the
        /// settings button inside a right-aligned div. It runs each time EntryRow instantiates its
        /// Content template, and each run replaces the fields PanelDays, EntryActivePanel,
        /// ConfigIdentity and their children with new instances.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControlPanelDays();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n\r\n        "));
            global::System.Web.UI.WebControls.Panel @__ctrl2;
            @__ctrl2 = this.@__BuildControlEntryActivePanel();
            @__parser.AddParsedSubObject(@__ctrl2);
            // The literal opens the "right-Button" div, and the literal after the button closes
            // it. Both literals must stay paired, or the surrounding markup breaks.
            @__parser.AddParsedSubObject(new LiteralControl("\r\n\r\n\r\n        <div class=\"right-Button top-margin-small\">\r\n            "));
            global::ASP.usercontrols_button_ascx @__ctrl3;
            @__ctrl3 = this.@__BuildControlConfigIdentity();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new LiteralControl("\r\n        </div>\r\n    "));
        }
        
        /// <summary>
        /// Outer row control that hosts all visible content through its Content template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlEntryRow() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.EntryRow = @__ctrl;
            // Content is assigned before InitializeAsUserControl, so the template is already
            // present when the row control initializes. Until the row instantiates it, the
            // template-built fields above stay null, and code in the base class should not read
            // them before then.
            @__ctrl.Content = new CompiledTemplateBuilder(this.@__BuildControl__control2);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "EntryRow";
            return @__ctrl;
        }
        
        /// <summary>
        /// The root of this control holds exactly one child, the entry row. Everything else sits
        /// inside that row's template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_identitymanagement_identityentry_ascx @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser;
            @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlEntryRow();
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        /// <summary>
        /// The base initialization runs first and the tree is built second, so the child controls
        /// exist before the Init phase of the page lifecycle. Reversing the order would build the
        /// tree before base initialization.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
        }
    }
}
namespace __ASP {
    /// <summary>
    ///FastObjectFactory_app_web_cu1tmase 类提供用于创建 ASP.NET 类型的方法，以便利用后期绑定实现快速委托实例化以及访问页和用户控件字段。
    ///应用程序回收后，第一次请求页或用户控件时，ASPX 页结构分析器将生成提供这种方法的类。
    ///此类不可继承。
    /// </summary>
#if FAST_OBJECT_FACTORY
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    internal class FastObjectFactory_app_web_cu1tmase {
        
        /// <summary>
        /// The constructor is private, so the class is never instantiated. It only exposes the
        /// static creation methods below, which return new instances of the identity-management
        /// pages and controls.
        /// </summary>
        private FastObjectFactory_app_web_cu1tmase() {
        }
        
        /// <summary>
        ///创建 ASP.panels_computer_assistants_identitymanagement_categoryandattributecontrol_ascx 实例。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private static object Create_ASP_panels_computer_assistants_identitymanagement_categoryandattributecontrol_ascx() {
            // The activator is used when it is configured, so injected dependencies can reach the
            // control. Its result is returned without a null check, so a null from the activator
            // reaches the caller unchanged.
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                return global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_assistants_identitymanagement_categoryandattributecontrol_ascx));
            }
            // Direct construction happens only when no activator is configured.
            return new global::ASP.panels_computer_assistants_identitymanagement_categoryandattributecontrol_ascx();
        }
        
        /// <summary>
        ///创建 ASP.panels_computer_assistants_identitymanagement_tokenassociationcontrol_ascx 实例。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private static object Create_ASP_panels_computer_assistants_identitymanagement_tokenassociationcontrol_ascx() {
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                return global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_assistants_identitymanagement_tokenassociationcontrol_ascx));
            }
            return new global::ASP.panels_computer_assistants_identitymanagement_tokenassociationcontrol_ascx();
        }
        
        /// <summary>
        ///创建 ASP.panels_computer_assistants_identitymanagement_configtoken_aspx 实例。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private static object Create_ASP_panels_computer_assistants_identitymanagement_configtoken_aspx() {
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                return global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_assistants_identitymanagement_configtoken_aspx));
            }
            return new global::ASP.panels_computer_assistants_identitymanagement_configtoken_aspx();
        }
        
        /// <summary>
        ///创建 ASP.panels_computer_assistants_identitymanagement_roundbuttoncontrol_ascx 实例。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private static object Create_ASP_panels_computer_assistants_identitymanagement_roundbuttoncontrol_ascx() {
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                return global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_assistants_identitymanagement_roundbuttoncontrol_ascx));
            }
            return new global::ASP.panels_computer_assistants_identitymanagement_roundbuttoncontrol_ascx();
        }
        
        /// <summary>
        ///创建 ASP.panels_computer_assistants_identitymanagement_identityentry_ascx 实例。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private static object Create_ASP_panels_computer_assistants_identitymanagement_identityentry_ascx() {
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                return global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_assistants_identitymanagement_identityentry_ascx));
            }
            return new global::ASP.panels_computer_assistants_identitymanagement_identityentry_ascx();
        }
    }
#endif
}
