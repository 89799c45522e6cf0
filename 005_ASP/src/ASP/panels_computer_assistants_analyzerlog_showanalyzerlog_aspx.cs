/*
 * Builds the control tree for a page that lists analyzer log entries and lets the user pick a log
 * file, a From/To time window and an entry count, then refresh, delete or delete all.
 * FrameworkInitialize calls __BuildControlTree, which nests the head and form builders. Each
 * builder creates one control, sets its properties, appends its children in markup order and
 * stores it in a base-class field so the code-behind can reach it. Everything inside the form's
 * UpdatePanel is built through a template when the panel instantiates its content. Static
 * dependency data is computed by the first constructor and shared by every instance.
 */
namespace ASP {
    using System;
    using System.Diagnostics;
    using System.IO;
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
    using System.Web.Handlers;
    using System.Web.Services;
    
    
    /// <summary>
    /// Derives from the code-behind class, which declares the control fields assigned below and the
    /// RefreshClicked, DeleteClicked and DeleteAllClicked handlers wired to the buttons.
    /// Implementing IHttpHandler lets the runtime hand a request directly to an instance through
    /// ProcessRequest.
    /// </summary>
    public class panels_computer_assistants_analyzerlog_showanalyzerlog_aspx : Panels_Computer_Assistants_AnalyzerLog_ShowAnalyzerLog, System.Web.IHttpHandler {
        
        /// <summary>
        /// Raised by the first constructor that runs, so later instances skip rebuilding the
        /// dependency list. Being static, it is shared by every request for this page in the
        /// application domain.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the wrapped list returned by GetWrappedFileDependencies. FrameworkInitialize
        /// attaches it to each page instance, so a change to any listed file makes the runtime
        /// treat the compiled page as out of date.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_analyzerlog_showanalyzerlog_aspx() {
            string[] dependencies;
            // Set on every instance, outside the one-time block, because the virtual path is
            // per-object state, while only the dependency list is shared through static fields.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/AnalyzerLog/ShowAnalyzerLog.aspx";
            if ((global::ASP.panels_computer_assistants_analyzerlog_showanalyzerlog_aspx.@__initialized == false)) {
                // Four entries: the page markup and its code file, plus the Button user control
                // markup and code file, because the three buttons on this page are instances of
                // that user control.
                dependencies = new string[4];
                dependencies[0] = "~/Panels/Computer/Assistants/AnalyzerLog/ShowAnalyzerLog.aspx";
                dependencies[1] = "~/Panels/Computer/Assistants/AnalyzerLog/ShowAnalyzerLog.aspx.cs";
                dependencies[2] = "~/UserControls/Button.ascx";
                dependencies[3] = "~/UserControls/Button.ascx.cs";
                global::ASP.panels_computer_assistants_analyzerlog_showanalyzerlog_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // The flag is raised only after __fileDependencies has been stored, so a later
                // constructor that sees it set skips this block and relies on the list already
                // being there.
                global::ASP.panels_computer_assistants_analyzerlog_showanalyzerlog_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control2() {
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            // When WebObjectActivatorStandIn.WebObjectActivator is non-null, the control instance
            // is requested from that provider by its type; otherwise a plain new instance is made.
            // The same provider-or-new choice repeats in most builders below, while the
            // containers, script references and list items are always created with new.
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlTitle)(@__activator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTitle();
            }
            // AddParsedSubObject appends the literal as the title element's only child, so the
            // fixed title text renders between the title tags.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("altaVio"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control3() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__activator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // The ~ prefix is resolved against the application root when the link renders, and the
            // query string after the file name stays part of the emitted href.
            @__ctrl.Href = "~/css/datatables/altavio-datatable.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control4() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__activator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // The head builder adds this link after the table stylesheet, so where both files give
            // rules of equal specificity, the rules in this file take effect.
            @__ctrl.Href = "~/css/altavio.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlHead @__BuildControlHead1() {
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlHead("head");
            // The head is stored in Head1 and given its ID before its children are appended in
            // this order: the title, the table stylesheet, the site stylesheet, then the inline
            // style block.
            this.Head1 = @__ctrl;
            @__ctrl.ID = "Head1";
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl1 = this.@__BuildControl__control2();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl2 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl2);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl3 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl3);
            // The inline block defines .whitearial10, the class used by SpanFilesExist,
            // SpanFilesDoNotExist and DivPleaseWait. It floats them left with padding and
            // light-grey text, which is why DivPleaseWait also carries clear:both to start on its
            // own line.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    <style type=\"text/css\">\r\n        .whitearial10\r\n        {\r\n            floa" +
                    "t:left;\r\n            padding:5px 10px;\r\n            color:#EEEEEE;\r\n           " +
                    " font-family:Arial, Verdana, Helvetica, sans-serif;\r\n        }\r\n    </style>\r\n"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control6() {
            global::System.Web.UI.ScriptReference @__ctrl;
            // A ScriptReference is a plain descriptor for the ScriptManager rather than a control,
            // so it is created with new and needs only a Path.
            @__ctrl = new global::System.Web.UI.ScriptReference();
            // The ScriptManager resolves the ~ path when it writes the script tag. This library is
            // added first in the collection because the DataTables scripts below extend it.
            @__ctrl.Path = "~/scripts/jquery/jquery-2.1.4.min.js";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control7() {
            global::System.Web.UI.ScriptReference @__ctrl;
            @__ctrl = new global::System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control8() {
            global::System.Web.UI.ScriptReference @__ctrl;
            @__ctrl = new global::System.Web.UI.ScriptReference();
            // The DataTables plugin attaches itself to jQuery, so its reference must stay after
            // the jQuery reference in the order set by __BuildControl__control5.
            @__ctrl.Path = "~/scripts/datatables/jquery.dataTables.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control9() {
            global::System.Web.UI.ScriptReference @__ctrl;
            @__ctrl = new global::System.Web.UI.ScriptReference();
            // Column filter add-on for DataTables. It extends the main plugin and therefore has to
            // follow it in the list.
            @__ctrl.Path = "~/scripts/datatables/jquery.dataTables.columnFilter.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control10() {
            global::System.Web.UI.ScriptReference @__ctrl;
            @__ctrl = new global::System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/datatables/altavio-datatables.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(global::System.Web.UI.ScriptReferenceCollection @__ctrl) {
            // Adds the five references in a fixed order. The ScriptManager emits them in
            // collection order, so this sequence is the browser's load order: jQuery, the site
            // script, DataTables, its column filter, then the site DataTables script.
            global::System.Web.UI.ScriptReference @__ctrl1 = this.@__BuildControl__control6();
            @__ctrl.Add(@__ctrl1);
            global::System.Web.UI.ScriptReference @__ctrl2 = this.@__BuildControl__control7();
            @__ctrl.Add(@__ctrl2);
            global::System.Web.UI.ScriptReference @__ctrl3 = this.@__BuildControl__control8();
            @__ctrl.Add(@__ctrl3);
            global::System.Web.UI.ScriptReference @__ctrl4 = this.@__BuildControl__control9();
            @__ctrl.Add(@__ctrl4);
            global::System.Web.UI.ScriptReference @__ctrl5 = this.@__BuildControl__control10();
            @__ctrl.Add(@__ctrl5);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
            global::System.Web.UI.ScriptManager @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.ScriptManager)(@__activator.GetService(typeof(global::System.Web.UI.ScriptManager))));
            }
            else {
                @__ctrl = new global::System.Web.UI.ScriptManager();
            }
            // Stored in MainScriptManager before its Scripts are filled. The form adds this
            // manager ahead of the UpdatePanel, and partial-page updates need a ScriptManager on
            // the page before any UpdatePanel.
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            // Fills the manager's existing Scripts collection in place rather than building a new
            // one.
            this.@__BuildControl__control5(@__ctrl.Scripts);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control12() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            // Applies the page's stylesheet theme skin, if one is set, before Text is assigned, so
            // the resource text set on the next line takes precedence over any Text the skin
            // supplies.
            @__ctrl.ApplyStyleSheetSkin(this);
            // Text is read from the global resource file named Resource under this key for the
            // current UI culture. InitializeCulture runs at the start of __BuildControlTree,
            // before any of these lookups, so the culture the page selects applies.
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_LOG_INTERFACE_LOG"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControltitle() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            // Stored in the title field. TemplateControl points the div back at this page as the
            // template that created it, although the div itself is built inside the UpdatePanel's
            // template container.
            this.title = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "title";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The heading label, whose text comes from CONFIG_LOG_INTERFACE_LOG, sits between
            // whitespace literals so the rendered spacing matches the markup. This div is the
            // first element of the panel content.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n         "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control12();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" \r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control13() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_LOG"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxLogFiles() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            // Stored in ListBoxLogFiles. No items are added here, so the choices shown come from
            // whatever the code-behind puts into the list.
            this.ListBoxLogFiles = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxLogFiles";
            // With Rows = 1 and single selection, the list renders as a one-line select that shows
            // one entry at a time, instead of a scrolling multi-row box.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            // Widths are pixel Units: 180 px for this list, 70 px for the entry-count list and 30
            // px for each of the four time boxes.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(180D, global::System.Web.UI.WebControls.UnitType.Pixel);
            // AutoPostBack posts back as soon as the selection changes, and the onchange attribute
            // added next shows DivPleaseWait on the client. Inside the UpdatePanel, that postback
            // refreshes the panel content. The '#DivPleaseWait' selector only matches while that
            // control's rendered id is exactly DivPleaseWait.
            @__ctrl.AutoPostBack = true;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "$(\'#DivPleaseWait\').show();");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control14() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "FROM"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxFromHour() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            // The hour and minute fields are separate 30 px text boxes that hold plain text. This
            // class applies no parsing, padding or range check to what the user types.
            this.TextBoxFromHour = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxFromHour";
            // The starting defaults are 00 here and 00 in TextBoxFromMinute, which, read with the
            // To defaults 23 and 59, make the initial window 00:00 to 23:59, the whole day.
            @__ctrl.Text = "00";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(30D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxFromMinute() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxFromMinute = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxFromMinute";
            @__ctrl.Text = "00";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(30D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control15() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "TO"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxToHour() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxToHour = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxToHour";
            // The end hour defaults to 23, and with TextBoxToMinute at 59 the initial window
            // closes at 23:59, the last minute before the next day begins.
            @__ctrl.Text = "23";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(30D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxToMinute() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxToMinute = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxToMinute";
            @__ctrl.Text = "59";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(30D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control16() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_LOG_NUMBER_OF_ENTRIES"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control18() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Each numeric option uses the same string for its value and its visible text, so the
            // posted value is the number the user sees, for example 500.
            @__ctrl.Value = "500";
            @__ctrl.Text = "500";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control19() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1000";
            @__ctrl.Text = "1000";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control20() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "2000";
            @__ctrl.Text = "2000";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control21() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "5000";
            @__ctrl.Text = "5000";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control22() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // The final option posts the value 0, while its visible text is the localized ALL
            // resource. So 0 is what the code-behind receives when that entry is chosen.
            @__ctrl.Value = "0";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "ALL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control17(global::System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            // Items are added in display order: 500, 1000, 2000, 5000, then the 0 option, and the
            // rendered select lists them top to bottom in that order.
            global::System.Web.UI.WebControls.ListItem @__ctrl1 = this.@__BuildControl__control18();
            @__ctrl.Add(@__ctrl1);
            global::System.Web.UI.WebControls.ListItem @__ctrl2 = this.@__BuildControl__control19();
            @__ctrl.Add(@__ctrl2);
            global::System.Web.UI.WebControls.ListItem @__ctrl3 = this.@__BuildControl__control20();
            @__ctrl.Add(@__ctrl3);
            global::System.Web.UI.WebControls.ListItem @__ctrl4 = this.@__BuildControl__control21();
            @__ctrl.Add(@__ctrl4);
            global::System.Web.UI.WebControls.ListItem @__ctrl5 = this.@__BuildControl__control22();
            @__ctrl.Add(@__ctrl5);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxNumberOfEntries() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            // Unlike ListBoxLogFiles, this list has no AutoPostBack, so changing it sends nothing
            // by itself. The chosen value reaches the server with the next postback, such as a
            // Refresh click or a change of log file.
            this.ListBoxNumberOfEntries = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxNumberOfEntries";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(70D, global::System.Web.UI.WebControls.UnitType.Pixel);
            // Fills the list's own Items collection in place, in the order shown in
            // __BuildControl__control17.
            this.@__BuildControl__control17(@__ctrl.Items);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSpanFilesExist() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            // Stored in SpanFilesExist. This block starts visible, while SpanFilesDoNotExist
            // starts hidden. Both are exposed as fields so the code-behind can reach either one.
            this.SpanFilesExist = @__ctrl;
            @__ctrl.TemplateControl = this;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "whitearial10");
            @__ctrl.ID = "SpanFilesExist";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Children are appended in markup order: a bold heading label, the log-file list, the
            // From label, hour box, a ':' literal, minute box, the To label, hour box, ':', minute
            // box, then the entry-count label and list. The whitespace literals keep the markup
            // spacing.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <b>\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" \r\n            </b>\r\n            "));
            global::System.Web.UI.WebControls.ListBox @__ctrl2 = this.@__BuildControlListBoxLogFiles();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control14();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" \r\n             "));
            global::System.Web.UI.WebControls.TextBox @__ctrl4 = this.@__BuildControlTextBoxFromHour();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" : "));
            global::System.Web.UI.WebControls.TextBox @__ctrl5 = this.@__BuildControlTextBoxFromMinute();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl6 = this.@__BuildControl__control15();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" \r\n             "));
            global::System.Web.UI.WebControls.TextBox @__ctrl7 = this.@__BuildControlTextBoxToHour();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" : "));
            global::System.Web.UI.WebControls.TextBox @__ctrl8 = this.@__BuildControlTextBoxToMinute();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl9 = this.@__BuildControl__control16();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" \r\n            : "));
            global::System.Web.UI.WebControls.ListBox @__ctrl10 = this.@__BuildControlListBoxNumberOfEntries();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\t\t\t\r\n        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control23() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_LOG_NO_LOG_DATA_FOUND"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSpanFilesDoNotExist() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.SpanFilesDoNotExist = @__ctrl;
            @__ctrl.TemplateControl = this;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "whitearial10");
            // The inline display:none set next hides this notice on first render. It shares the
            // whitearial10 float class with SpanFilesExist, and its only content is the
            // CONFIG_LOG_NO_LOG_DATA_FOUND label.
            @__ctrl.ID = "SpanFilesDoNotExist";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control23();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonRefresh() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonRefresh = @__ctrl;
            // InitializeAsUserControl binds the Button user control to this page and builds its
            // own control tree. This is needed because the control is created with new or taken
            // from a provider, not loaded by the page.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonRefresh";
            // Width and Height on this user control are plain numbers, 100 by 30 for each of the
            // three buttons, not Unit values like those on the ListBox and TextBox controls.
            @__ctrl.Width = 100;
            @__ctrl.Height = 30;
            @__ctrl.Color = "Blue";
            // Shows the please-wait block on the client when the button is clicked. The script
            // ends by returning true.
            @__ctrl.OnClientClick = "$(\'#DivPleaseWait\').show(); return true;";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_REFRESH"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Click is routed to RefreshClicked on the base class. ButtonDelete and
            // ButtonDeleteAll are wired the same way, to DeleteClicked and DeleteAllClicked.
            @__ctrl.Click += new global::System.EventHandler(this.RefreshClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonDelete() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonDelete = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDelete";
            @__ctrl.Width = 100;
            @__ctrl.Height = 30;
            // No OnClientClick is set on this button, so clicking delete does not show
            // DivPleaseWait, unlike clicking refresh or changing the log file.
            @__ctrl.Color = "Red";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new global::System.EventHandler(this.DeleteClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivDelete() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            // DivDelete wraps only ButtonDelete, so the field gives a handle on the whole delete
            // block, separate from the delete-all block.
            this.DivDelete = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivDelete";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonDelete();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonDeleteAll() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonDeleteAll = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDeleteAll";
            @__ctrl.Width = 100;
            @__ctrl.Height = 30;
            // Of the three buttons, only the delete-all button sets TextSize, to 12. It is
            // otherwise sized and coloured like ButtonDelete.
            @__ctrl.TextSize = "12";
            @__ctrl.Color = "Red";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_DELETE_ALL"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new global::System.EventHandler(this.DeleteAllClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivDeleteAll() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivDeleteAll = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivDeleteAll";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonDeleteAll();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control24() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            // Localized waiting text shown inside DivPleaseWait, just before the loading image.
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "MSG_INFO_PLEASE_WAIT_FILE_CREATION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlImage @__BuildControlAniamtedLoading() {
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlImage)(@__activator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlImage))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlImage();
            }
            // The field and ID use the spelling AniamtedLoading, so any code or script that refers
            // to this image must use that exact spelling.
            this.AniamtedLoading = @__ctrl;
            @__ctrl.ID = "AniamtedLoading";
            @__ctrl.Alt = "";
            // The ~ image path is resolved to an application-rooted URL at render time. The inline
            // style set next sizes the image to 32 by 32 pixels at 30 percent opacity.
            @__ctrl.Src = "~/Theme/Symbols/loading_animated.gif";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width:32px;height:32px;opacity:0.3");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivPleaseWait() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            // DivPleaseWait starts hidden by display:none and is shown only by the client scripts
            // on the log-file list and the refresh button. Its clear:both places it below the
            // floated filter and button blocks.
            this.DivPleaseWait = @__ctrl;
            @__ctrl.TemplateControl = this;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "whitearial10");
            @__ctrl.ID = "DivPleaseWait";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "clear:both;display:none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" \r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control24();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl2 = this.@__BuildControlAniamtedLoading();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderData() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderData = @__ctrl;
            // A PlaceHolder renders no tag of its own, so any controls added to PlaceHolderData
            // render exactly where it sits.
            @__ctrl.ID = "PlaceHolderData";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlcontent() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.content = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The clear:both and 10 px top padding set next start the table on a new line below
            // the floated controls.
            @__ctrl.ID = "content";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "clear:both;padding-top:10px");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The table's opening and closing tags are separate literals with PlaceHolderData
            // between them, so controls added to the placeholder end up inside the table with id
            // and class datatable.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <table id=\"datatable\" class=\"datatable\">\r\n            "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1 = this.@__BuildControlPlaceHolderData();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </table>\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the UpdatePanel's content. It receives the panel's template container rather than
        /// the page, so every control here becomes a child of that container. It runs when the
        /// panel instantiates ContentTemplate, and that is when fields such as ListBoxLogFiles,
        /// ButtonRefresh and PlaceHolderData get assigned.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control11(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControltitle();
            @__parser.AddParsedSubObject(@__ctrl1);
            // Opens a relatively positioned wrapper around both file blocks, the refresh cell and
            // both delete blocks. Its closing tag is written in the literal after DivDeleteAll.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    <div style=\"padding-bottom:10px;position:relative\">\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControlSpanFilesExist();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3 = this.@__BuildControlSpanFilesDoNotExist();
            @__parser.AddParsedSubObject(@__ctrl3);
            // Refresh sits in its own floated div styled as a bottom-aligned table cell, placed
            // after the two file blocks and before the delete blocks.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div style=\"float:left;display:table-cell;vertical-align:bottom;\">\r\n      " +
                        "      "));
            global::ASP.usercontrols_button_ascx @__ctrl4 = this.@__BuildControlButtonRefresh();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5 = this.@__BuildControlDivDelete();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl6 = this.@__BuildControlDivDeleteAll();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n    "));
            // DivPleaseWait and the table content are appended after the wrapper div closes, so
            // they render after the filter and button row.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl7 = this.@__BuildControlDivPleaseWait();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl8 = this.@__BuildControlcontent();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControlUpdatePanel() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(@__activator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            // Stored in the UpdatePanel field before its template is assigned.
            this.UpdatePanel = @__ctrl;
            // The content is supplied as a template rather than built here.
            // CompiledTemplateBuilder wraps __BuildControl__control11, and the panel calls it to
            // fill its content container when it instantiates the template, not at this point.
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control11));
            @__ctrl.ID = "UpdatePanel";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlForm @__BuildControlMainForm() {
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlForm)(@__activator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlForm();
            }
            // The form holds the ScriptManager first and the UpdatePanel second. ASP.NET AJAX
            // needs the ScriptManager to come before any UpdatePanel that relies on it.
            this.MainForm = @__ctrl;
            @__ctrl.ID = "MainForm";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.ScriptManager @__ctrl1 = this.@__BuildControlMainScriptManager();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.UpdatePanel @__ctrl2 = this.@__BuildControlUpdatePanel();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_analyzerlog_showanalyzerlog_aspx @__ctrl) {
            // InitializeCulture runs before any control is created, so every resource-text lookup
            // in the builders uses the culture it selects.
            this.InitializeCulture();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The doctype and opening html tag are literals. At this level the head and form are
            // the only server controls, and the body and closing html tags are written as literals
            // around the form.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http:" +
                        "//www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n\r\n<html xmlns=\"http:/" +
                        "/www.w3.org/1999/xhtml\">\r\n"));
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl1 = this.@__BuildControlHead1();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n<body>\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl2 = this.@__BuildControlMainForm();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n</body>\r\n</html>"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base setup runs first, then the tree is built, then the shared dependency list
            // is attached. ValidateInput runs last, turning on request validation for the form,
            // query string and cookie values the page reads after this point.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_analyzerlog_showanalyzerlog_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return -1322734379;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            // Hands the request to the base class's ProcessRequest with no extra work here. That
            // processing drives the page life cycle, including FrameworkInitialize and the button
            // click handlers.
            base.ProcessRequest(context);
        }
    }
}
