/*
 * Builds the control tree of the ShowMap page: a head with title and stylesheet links, then a body
 * whose server form holds a ScriptManager, an UpdatePanel of hidden state fields and hidden
 * postback buttons, an edit-menu overlay, the map area and popup dialogs. The constructor fills
 * three static fields once, and FrameworkInitialize passes them to the runtime around its call to
 * __BuildControlTree. Each __Build method creates one control, taking it from the
 * WebObjectActivatorStandIn provider when one is set, stores it in the base-class field,
 * configures it and returns it. Render order follows the order of the AddParsedSubObject calls.
 */
namespace ASP {
    
    
    /// <summary>
    /// panels_computer_map_showmap_aspx 的类。此类的一部分包含生成的代码。
    /// </summary>
    public class panels_computer_map_showmap_aspx : global::Panels_Computer_Map_ShowMap, global::System.Web.IHttpHandler {

        /// <summary>
        /// Becomes true at the end of the first constructor run, so later instances skip reading
        /// the string resource and rebuilding the dependency list. Being static, it is shared by
        /// every instance of this page type in the application domain, and it is a plain bool with
        /// no locking around the check.
        /// </summary>
        private static bool @__initialized;

        /// <summary>
        /// Holds the object returned by ReadStringResource. FrameworkInitialize hands it to
        /// SetStringResourcePointer, and every CreateResourceBasedLiteralControl call in this class
        /// then cuts a slice of markup out of it by offset and length.
        /// </summary>
        private static object @__stringResource;

        /// <summary>
        /// Wrapped form of the 18 virtual paths listed in the constructor. FrameworkInitialize
        /// attaches it to each page instance, so the runtime treats the compiled page as stale when
        /// any listed file changes.
        /// </summary>
        private static object @__fileDependencies;

        /// <summary>
        /// panels_computer_map_showmap_aspx 构造函数。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_map_showmap_aspx() {
            // Used only inside the first-run branch below, to gather the dependency paths before
            // they are wrapped.
            string[] dependencies;
            ((global::System.Web.UI.TemplateControl)(this)).AppRelativeVirtualPath = "~/Panels/Computer/Map/ShowMap.aspx";
            // First construction only: the resource object and the dependency list are the same
            // for every instance, so they are computed once and kept in the static fields.
            if ((global::ASP.panels_computer_map_showmap_aspx.@__initialized == false)) {
                // Read once here so FrameworkInitialize can give the same object to each instance;
                // all the numeric offsets passed to CreateResourceBasedLiteralControl later index
                // into this resource and only stay valid while it is unchanged.
                global::ASP.panels_computer_map_showmap_aspx.@__stringResource = ((global::System.Web.UI.TemplateControl)(this)).ReadStringResource();
                // The array length must equal the number of assignments below; adding a dependency
                // without growing it makes the new index throw IndexOutOfRangeException, and an
                // unassigned slot would leave a null path in the list.
                dependencies = new string[18];
                // The 18 entries form nine pairs, each a markup file together with its code file:
                // the map user controls, the button user control and this page itself, so editing
                // either half of any pair invalidates the page.
                dependencies[0] = "~/UserControls/Map/MapStandardControl.ascx";
                dependencies[1] = "~/UserControls/Map/MapSmallControl.ascx";
                dependencies[2] = "~/UserControls/Map/MapMeteoControl.ascx";
                dependencies[3] = "~/UserControls/BootstrapButton.ascx";
                dependencies[4] = "~/UserControls/Map/MapDirectorControl.ascx.cs";
                dependencies[5] = "~/UserControls/Map/MapSwitchControl.ascx.cs";
                dependencies[6] = "~/UserControls/Map/MapControl.ascx.cs";
                dependencies[7] = "~/Panels/Computer/Map/ShowMap.aspx.cs";
                dependencies[8] = "~/UserControls/Map/MapSmallControl.ascx.cs";
                dependencies[9] = "~/UserControls/Map/MapCelloControl.ascx";
                dependencies[10] = "~/UserControls/Map/MapControl.ascx";
                dependencies[11] = "~/UserControls/Map/MapMeteoControl.ascx.cs";
                dependencies[12] = "~/Panels/Computer/Map/ShowMap.aspx";
                dependencies[13] = "~/UserControls/Map/MapDirectorControl.ascx";
                dependencies[14] = "~/UserControls/Map/MapStandardControl.ascx.cs";
                dependencies[15] = "~/UserControls/BootstrapButton.ascx.cs";
                dependencies[16] = "~/UserControls/Map/MapSwitchControl.ascx";
                dependencies[17] = "~/UserControls/Map/MapCelloControl.ascx.cs";
                // The wrapped result, not the raw string array, is what gets stored and later
                // passed to AddWrappedFileDependencies.
                global::ASP.panels_computer_map_showmap_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // The flag is set last, after both statics are assigned, so a run that throws
                // earlier leaves it false and the next construction repeats the whole block.
                global::ASP.panels_computer_map_showmap_aspx.@__initialized = true;
            }
        }

        /// <summary>
        /// BuildControlPanelName1 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Literal @__BuildControlPanelName1() {
            // Creates the Literal that sits inside the page title after the fixed prefix. Its Text
            // is not set here, so the title shows only that prefix unless other page code assigns
            // PanelName1.Text before rendering.
            global::System.Web.UI.WebControls.Literal @__ctrl;
            // The provider is read once into ctx only to test it for null; the branch below then
            // reads the same static property again to ask for the service.
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                // A registered provider must return a Literal: a null result makes the ID
                // assignment below throw NullReferenceException, and an object of another type
                // fails this cast with InvalidCastException.
                @__ctrl = ((global::System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Literal))));
            }
            else {
                // Without a registered provider the control is constructed directly; the same
                // fallback appears in every builder that consults the activator.
                @__ctrl = new global::System.Web.UI.WebControls.Literal();
            }
            // Assigned to the base-class field before the ID is set, so code on the base page type
            // reaches this exact instance through PanelName1.
            this.PanelName1 = @__ctrl;
            @__ctrl.ID = "PanelName1";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control3 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control3() {
            // Builds the <title> element from three children in this order: a fixed text prefix,
            // the PanelName1 literal and trailing whitespace, so the rendered title is the prefix
            // followed directly by whatever PanelName1 holds.
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlTitle)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTitle();
            }
            // Children are added through IParserAccessor, the same path the page parser uses, so
            // each one becomes a child control in the order it is added.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        altaVio Solutions -\r\n        "));
            // PanelName1 is created here, so the base-class field stays null until the head has
            // been built by __BuildControl__control2.
            global::System.Web.UI.WebControls.Literal @__ctrl1 = this.@__BuildControlPanelName1();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control4 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control4() {
            // First stylesheet link in the head. rel and type are written as raw HTML attributes
            // through IAttributeAccessor, while Href goes through the HtmlLink property, which
            // resolves the leading ~ against the application root when the link renders.
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // The query suffix is part of the URL, so browsers treat a changed suffix as a new
            // file rather than reusing a cached copy; the same suffix appears on most links and
            // scripts of this page.
            @__ctrl.Href = "~/css/altavio.css?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control5 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control5() {
            // Same shape as __BuildControl__control4, differing only in Href; it is appended right
            // after that link, which fixes its position in the cascade.
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-disable-selection.css?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control6 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control6() {
            // Stylesheet for the tooltipster jQuery plugin, whose script is registered in the
            // ScriptManager collection built by __BuildControl__control14.
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/jquery.tooltipster/tooltipster.css?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control7 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control7() {
            // Fourth stylesheet link, after the tooltip sheet, so at equal specificity its rules
            // win over the three sheets linked before it.
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-map.css?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control8 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control8() {
            // Stylesheet of the minicolors color picker plugin; its script counterpart is
            // registered by __BuildControl__control22.
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/scripts/animation/jquery.minicolors.css?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control9 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control9() {
            // Icon stylesheet; the <i class="icon tmi-..."> elements written by the edit-menu,
            // layer and icon builders further down rely on classes defined in the linked sheets.
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-icons.css?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control10 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control10() {
            // Links the minified weather-icons sheet, the last sheet carrying the query suffix
            // before the Bootstrap group that follows.
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/weather-icons.min.css?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control11 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control11() {
            // This link and the next two have no query suffix, so their URLs stay the same when
            // the files change and a browser may keep serving its cached copy.
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // Bootstrap is linked after the site stylesheets and before altavio-bootstrap.css and
            // bootstrap.addon.css. Because later rules win at equal specificity, the last two
            // override bootstrap and bootstrap overrides the site sheets.
            @__ctrl.Href = "~/css/bootstrap/bootstrap.min.css";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control12 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control12() {
            // Next-to-last link; __BuildControl__control2 appends it immediately after the
            // Bootstrap link.
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-bootstrap.css";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control13 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control13() {
            // Last stylesheet link built by this class; at equal specificity its rules win over
            // every sheet linked above it.
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/bootstrap/bootstrap.addon.css";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control2 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control2() {
            // Assembles <head>: the title first, then ten stylesheet links in fixed order, then a
            // block of markup taken from the string resource. Unlike most builders it constructs
            // HtmlHead directly with the tag name "head" instead of asking the activator, and it
            // assigns no page field.
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl = new global::System.Web.UI.HtmlControls.HtmlHead("head");
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl1 = this.@__BuildControl__control3();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Head children must be added in this order because link order is cascade order;
            // swapping two build-and-add pairs changes which sheet wins a tie between equally
            // specific rules.
            @__parser.AddParsedSubObject(@__ctrl1);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl2 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl2);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl3 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl3);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl4 = this.@__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl4);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl5 = this.@__BuildControl__control7();
            @__parser.AddParsedSubObject(@__ctrl5);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl6 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl6);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl7 = this.@__BuildControl__control9();
            @__parser.AddParsedSubObject(@__ctrl7);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl8 = this.@__BuildControl__control10();
            @__parser.AddParsedSubObject(@__ctrl8);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl9 = this.@__BuildControl__control11();
            @__parser.AddParsedSubObject(@__ctrl9);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl10 = this.@__BuildControl__control12();
            @__parser.AddParsedSubObject(@__ctrl10);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl11 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl11);
            // Appends markup cut from the string resource at offset 19606 with length 1504. The
            // pair only points at the intended text while the resource read in the constructor is
            // unchanged; the final argument marks the slice as ASCII-only.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(19606, 1504, true));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control15 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control15() {
            // Script references are plain objects rather than controls, so they are built with new
            // and never through the activator. jQuery core is registered first and without a query
            // suffix, because every plugin registered after it extends jQuery.
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery/jquery-2.1.4.min.js";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control16 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control16() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // ScriptManager emits references in collection order, so this script, added second,
            // loads after jQuery core.
            @__ctrl.Path = "~/scripts/altavio-ignore-multiple-postbacks.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control17 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control17() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // jQuery UI, placed after jQuery core and before the touch-punch script from
            // __BuildControl__control24, which builds on jQuery UI's mouse handling.
            @__ctrl.Path = "~/scripts/animation/jquery-ui.min.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control18 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control18() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // Shadow animation plugin for jQuery; registering it after jQuery core is what lets it
            // attach to jQuery when it loads.
            @__ctrl.Path = "~/scripts/animation/jquery.animate-shadow-min.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control19 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control19() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // Map icon script, registered ahead of the general icon script and well ahead of the
            // main map script built by __BuildControl__control26.
            @__ctrl.Path = "~/scripts/map/altavio-map-icons.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control20 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control20() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // General icon script, loaded directly after the map icon script.
            @__ctrl.Path = "~/scripts/altavio-icons.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control21 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control21() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // Color brightness jQuery plugin, loaded after jQuery core like the other plugins.
            @__ctrl.Path = "~/scripts/animation/jquery.colourbrightness.min.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control22 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control22() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // Script counterpart of the minicolors stylesheet linked by __BuildControl__control8.
            @__ctrl.Path = "~/scripts/animation/jquery.minicolors.min.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control23 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control23() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // Tooltipster plugin script, matching the stylesheet linked by
            // __BuildControl__control6.
            @__ctrl.Path = "~/scripts/jquery.tooltipster/jquery.tooltipster.min.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control24 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control24() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // Touch-punch must come after jQuery UI, registered third in this collection, so that
            // jQuery UI is already defined when it loads.
            @__ctrl.Path = "~/scripts/jquery.ui/jquery.ui.touch-punch.min.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control25 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control25() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // Site-wide script, registered after all third-party plugins so they are available
            // when it runs.
            @__ctrl.Path = "~/scripts/altavio.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control26 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control26() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // Main map script, added after the map icon script and the site script in load order.
            @__ctrl.Path = "~/scripts/map/altavio-map.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control27 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control27() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            // Drag-and-drop script, thirteenth of the fourteen references.
            @__ctrl.Path = "~/scripts/altavio-dragdrop.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control28 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference @__BuildControl__control28() {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.tooltipster/jquery.tooltipster.min.js?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control14 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control14(global::System.Web.UI.ScriptReferenceCollection @__ctrl) {
            // Fills the ScriptManager's Scripts collection with 14 references in load order:
            // jQuery core first, then plugins, then the site and map scripts. It receives the
            // existing collection instead of returning a control, because the ScriptManager
            // already owns that collection.
            global::System.Web.UI.ScriptReference @__ctrl1 = this.@__BuildControl__control15();
            @__ctrl.Add(@__ctrl1);
            global::System.Web.UI.ScriptReference @__ctrl2 = this.@__BuildControl__control16();
            @__ctrl.Add(@__ctrl2);
            global::System.Web.UI.ScriptReference @__ctrl3 = this.@__BuildControl__control17();
            @__ctrl.Add(@__ctrl3);
            global::System.Web.UI.ScriptReference @__ctrl4 = this.@__BuildControl__control18();
            @__ctrl.Add(@__ctrl4);
            global::System.Web.UI.ScriptReference @__ctrl5 = this.@__BuildControl__control19();
            @__ctrl.Add(@__ctrl5);
            global::System.Web.UI.ScriptReference @__ctrl6 = this.@__BuildControl__control20();
            @__ctrl.Add(@__ctrl6);
            global::System.Web.UI.ScriptReference @__ctrl7 = this.@__BuildControl__control21();
            @__ctrl.Add(@__ctrl7);
            global::System.Web.UI.ScriptReference @__ctrl8 = this.@__BuildControl__control22();
            @__ctrl.Add(@__ctrl8);
            global::System.Web.UI.ScriptReference @__ctrl9 = this.@__BuildControl__control23();
            @__ctrl.Add(@__ctrl9);
            global::System.Web.UI.ScriptReference @__ctrl10 = this.@__BuildControl__control24();
            @__ctrl.Add(@__ctrl10);
            global::System.Web.UI.ScriptReference @__ctrl11 = this.@__BuildControl__control25();
            @__ctrl.Add(@__ctrl11);
            global::System.Web.UI.ScriptReference @__ctrl12 = this.@__BuildControl__control26();
            @__ctrl.Add(@__ctrl12);
            global::System.Web.UI.ScriptReference @__ctrl13 = this.@__BuildControl__control27();
            @__ctrl.Add(@__ctrl13);
            global::System.Web.UI.ScriptReference @__ctrl14 = this.@__BuildControl__control28();
            @__ctrl.Add(@__ctrl14);
        }

        /// <summary>
        /// BuildControlMainScriptManager 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
            // Builds the ScriptManager that UpdatePanelMain depends on; __BuildControlMainForm
            // places it first inside MainForm, ahead of the UpdatePanel.
            global::System.Web.UI.ScriptManager @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.ScriptManager)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.ScriptManager))));
            }
            else {
                @__ctrl = new global::System.Web.UI.ScriptManager();
            }
            // Exposed through MainScriptManager so the base page can reach the same instance, for
            // example to inspect its scripts.
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            // Script references go straight into this instance's Scripts collection, after the ID
            // is set.
            this.@__BuildControl__control14(@__ctrl.Scripts);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlPrgMode 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlPrgMode() {
            // Hidden field whose value travels with each postback; it starts empty. Like every
            // control created by the UpdatePanel template, it gets this page as TemplateControl,
            // since it is built by a template builder rather than by the page's own tree walk.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.PrgMode = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PrgMode";
            // Empty initial value; on postback the posted value replaces it when post data is
            // loaded.
            @__ctrl.Value = "";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlAddMode 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlAddMode() {
            // Same pattern as PrgMode: a hidden field that starts empty and is reached through the
            // AddMode field.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.AddMode = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "AddMode";
            @__ctrl.Value = "";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlSelectedElement 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlSelectedElement() {
            // Hidden field for the selected element, empty until a value is written to it on the
            // client or the server.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.SelectedElement = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "SelectedElement";
            @__ctrl.Value = "";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlSelectedType 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlSelectedType() {
            // Hidden companion to SelectedElement, also starting empty.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.SelectedType = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "SelectedType";
            @__ctrl.Value = "";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlIgnoreOneClick 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlIgnoreOneClick() {
            // Starts at "1", one of only two hidden fields here that start at that value, the
            // other being ImageRefreshTimerId; the code in this class only sets that initial
            // value.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.IgnoreOneClick = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "IgnoreOneClick";
            @__ctrl.Value = "1";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlParam1 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlParam1() {
            // First of three parameter fields; Param1 sits directly in the template, while Param2
            // and Param3 are wrapped in divs.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.Param1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "Param1";
            @__ctrl.Value = "";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlParam2 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlParam2() {
            // Placed inside the div with class hiddenX by __BuildControl__control29.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.Param2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "Param2";
            @__ctrl.Value = "";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlParam3 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlParam3() {
            // Placed inside the div with class hiddenY by __BuildControl__control29.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.Param3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "Param3";
            @__ctrl.Value = "";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlMap 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlMap() {
            // Hidden field named Map, starting empty; it is separate from the Map_Schnitt element
            // and the imageMap image.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.Map = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "Map";
            @__ctrl.Value = "";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlImageRefreshTimerInitial 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlImageRefreshTimerInitial() {
            // Static ClientIDMode makes the rendered id exactly ImageRefreshTimerInitial, so
            // client script can find it by that literal id whatever naming containers enclose it.
            // It starts at "10000", the same value as ImageRefreshTimer.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.ImageRefreshTimerInitial = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ImageRefreshTimerInitial";
            @__ctrl.Value = "10000";
            @__ctrl.ClientIDMode = global::System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlImageRefreshTimer 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlImageRefreshTimer() {
            // Static id ImageRefreshTimer, initial value "10000"; unlike most hidden fields here,
            // its id does not depend on its place in the control tree.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.ImageRefreshTimer = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ImageRefreshTimer";
            @__ctrl.Value = "10000";
            @__ctrl.ClientIDMode = global::System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlImageRefreshTimerId 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlImageRefreshTimerId() {
            // Static id ImageRefreshTimerId, starting at "1".
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.ImageRefreshTimerId = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ImageRefreshTimerId";
            @__ctrl.Value = "1";
            @__ctrl.ClientIDMode = global::System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlZoomMode 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlZoomMode() {
            // Starts at "0" rather than empty, so code reading it finds a number-like value from
            // the first render on.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.ZoomMode = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ZoomMode";
            @__ctrl.Value = "0";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlZoomWidth 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlZoomWidth() {
            // Also starts at "0"; it is the last hidden field before the block of hidden buttons.
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            this.ZoomWidth = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ZoomWidth";
            @__ctrl.Value = "0";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlSavePositionButton 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlSavePositionButton() {
            // Server button hidden by an inline display: none. It still renders as a submit input,
            // so a scripted click posts the form back and raises Click. ApplyStyleSheetSkin runs
            // before the other properties so the values set here override any theme skin.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.SavePositionButton = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "SavePositionButton";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            // Click goes to ClickSavePosition on the base page type. Because the button lives in
            // UpdatePanelMain's template, a click inside the panel is by default a partial
            // postback that refreshes only the panel.
            @__ctrl.Click += new global::System.EventHandler(this.ClickSavePosition);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDoNothingBtn 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlDoNothingBtn() {
            // Hidden button wired to DoNothingBtn_OnClick; whatever it changes on the server comes
            // from that handler and the panel refresh that follows.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.DoNothingBtn = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "DoNothingBtn";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            @__ctrl.Click += new global::System.EventHandler(this.DoNothingBtn_OnClick);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlNewElementButton 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlNewElementButton() {
            // Hidden trigger for ClickNewElement, built the same way as SavePositionButton.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.NewElementButton = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "NewElementButton";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            @__ctrl.Click += new global::System.EventHandler(this.ClickNewElement);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlNewBuyElementButton 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlNewBuyElementButton() {
            // Hidden trigger for ClickNewBuyElement; kept as a separate button from
            // NewElementButton so each has its own handler.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.NewBuyElementButton = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "NewBuyElementButton";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            @__ctrl.Click += new global::System.EventHandler(this.ClickNewBuyElement);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlSaveIndicesButton 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlSaveIndicesButton() {
            // Hidden trigger for ClickSaveIndices.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.SaveIndicesButton = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "SaveIndicesButton";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            @__ctrl.Click += new global::System.EventHandler(this.ClickSaveIndices);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDeleteElementsButton 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlDeleteElementsButton() {
            // Hidden trigger for ClickDeleteElements.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.DeleteElementsButton = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "DeleteElementsButton";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            @__ctrl.Click += new global::System.EventHandler(this.ClickDeleteElements);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlPrgModeButton 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlPrgModeButton() {
            // Hidden trigger for ClickPrgMode; its ID differs from the PrgMode hidden field only
            // by the Button suffix.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.PrgModeButton = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "PrgModeButton";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            @__ctrl.Click += new global::System.EventHandler(this.ClickPrgMode);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlShowHideLayerButton 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlShowHideLayerButton() {
            // Hidden trigger for ClickShowHideLayer.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.ShowHideLayerButton = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ShowHideLayerButton";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            @__ctrl.Click += new global::System.EventHandler(this.ClickShowHideLayer);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlConfigButton 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlConfigButton() {
            // Hidden trigger whose handler is ButtonCfg_OnClick, a name that does not follow the
            // button's own ID, so search for both names when tracing it.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.ConfigButton = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ConfigButton";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            @__ctrl.Click += new global::System.EventHandler(this.ButtonCfg_OnClick);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlZoomModeButton 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlZoomModeButton() {
            // Hidden trigger for ZoomModeButton_OnClick, next to the ZoomMode and ZoomWidth fields
            // in the same template.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.ZoomModeButton = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ZoomModeButton";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            @__ctrl.Click += new global::System.EventHandler(this.ZoomModeButton_OnClick);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlGridModeButton 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlGridModeButton() {
            // Hidden trigger whose handler is ButtonGridMode_OnClick, again named differently from
            // the button.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.GridModeButton = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "GridModeButton";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            @__ctrl.Click += new global::System.EventHandler(this.ButtonGridMode_OnClick);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control29 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control29(global::System.Web.UI.Control @__ctrl) {
            // Template body of UpdatePanelMain: it interleaves whitespace literals and a few
            // wrapper divs with 14 hidden fields and 11 hidden buttons. It runs when the
            // UpdatePanel instantiates its ContentTemplate, so the base-class fields for these
            // controls stay null until then.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // PrgMode alone is wrapped in a div with the fixed id hiddenFieldPrgModeContainer,
            // which gives it a container whose id does not depend on the field's own client id.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div id=\"hiddenFieldPrgModeContainer\">\r\n            "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl1 = this.@__BuildControlPrgMode();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl2 = this.@__BuildControlAddMode();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl3 = this.@__BuildControlSelectedElement();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl4 = this.@__BuildControlSelectedType();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl5 = this.@__BuildControlIgnoreOneClick();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl6 = this.@__BuildControlParam1();
            @__parser.AddParsedSubObject(@__ctrl6);
            // Param2 and Param3 each get a wrapper div, classed hiddenX and hiddenY, which are the
            // only hooks the rendered markup offers for these two fields.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"hiddenX\">\r\n            "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl7 = this.@__BuildControlParam2();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n        <div class=\"hiddenY\">\r\n            "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl8 = this.@__BuildControlParam3();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl9 = this.@__BuildControlMap();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl10 = this.@__BuildControlImageRefreshTimerInitial();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl11 = this.@__BuildControlImageRefreshTimer();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl12 = this.@__BuildControlImageRefreshTimerId();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl13 = this.@__BuildControlZoomMode();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl14 = this.@__BuildControlZoomWidth();
            @__parser.AddParsedSubObject(@__ctrl14);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            // All buttons follow the fields; since each is display: none, their order affects
            // markup position only, not layout.
            global::System.Web.UI.WebControls.Button @__ctrl15 = this.@__BuildControlSavePositionButton();
            @__parser.AddParsedSubObject(@__ctrl15);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl16 = this.@__BuildControlDoNothingBtn();
            @__parser.AddParsedSubObject(@__ctrl16);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl17 = this.@__BuildControlNewElementButton();
            @__parser.AddParsedSubObject(@__ctrl17);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl18 = this.@__BuildControlNewBuyElementButton();
            @__parser.AddParsedSubObject(@__ctrl18);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl19 = this.@__BuildControlSaveIndicesButton();
            @__parser.AddParsedSubObject(@__ctrl19);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl20 = this.@__BuildControlDeleteElementsButton();
            @__parser.AddParsedSubObject(@__ctrl20);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl21 = this.@__BuildControlPrgModeButton();
            @__parser.AddParsedSubObject(@__ctrl21);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl22 = this.@__BuildControlShowHideLayerButton();
            @__parser.AddParsedSubObject(@__ctrl22);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl23 = this.@__BuildControlConfigButton();
            @__parser.AddParsedSubObject(@__ctrl23);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl24 = this.@__BuildControlZoomModeButton();
            @__parser.AddParsedSubObject(@__ctrl24);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl25 = this.@__BuildControlGridModeButton();
            @__parser.AddParsedSubObject(@__ctrl25);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
        }

        /// <summary>
        /// BuildControlUpdatePanelMain 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControlUpdatePanelMain() {
            // Builds the UpdatePanel that owns the hidden fields and buttons; a registered
            // provider must return an UpdatePanel instance here, or the field and template
            // assignments fail.
            global::System.Web.UI.UpdatePanel @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelMain = @__ctrl;
            // The panel gets a template rather than direct children: CompiledTemplateBuilder wraps
            // __BuildControl__control29, and the panel calls it to create its contents, which lets
            // it re-render just that region on partial postbacks.
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control29));
            @__ctrl.ID = "UpdatePanelMain";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlSpanDebug 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlSpanDebug() {
            // Debug overlay span built with new instead of the activator. Inline styles pin it to
            // the top-left corner with z-index 1000. Clicking it empties every element with class
            // debug-info, itself included, through jQuery, so it relies on the jQuery script from
            // the ScriptManager.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.SpanDebug = @__ctrl;
            @__ctrl.ID = "SpanDebug";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "debug-info");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position: absolute; top: 2px; left: 2px; font-size: 12px; color: white; background-color: rgba(0, 0, 255, 0.5); z-index: 1000;");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onclick", "$(\'.debug-info\').html(\'\');");
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlPanelName2 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Literal @__BuildControlPanelName2() {
            // Second panel-name Literal, rendered inside the absolutely positioned #title div by
            // __BuildControlMainForm. It is a separate control from PanelName1 in the title, so
            // showing the same name in both places requires setting both.
            global::System.Web.UI.WebControls.Literal @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Literal();
            }
            this.PanelName2 = @__ctrl;
            @__ctrl.ID = "PanelName2";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivEditMenuAdd 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivEditMenuAdd() {
            // Edit-menu entry with a plus icon. The three entries share class EM_Item and differ
            // only in their second class and icon, and each is reachable through its own field.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivEditMenuAdd = @__ctrl;
            @__ctrl.ID = "DivEditMenuAdd";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "EM_ItemAdd EM_Item");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <i class=\"icon tmi-plus\"></i>\r\n        "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivEditMenuMove 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivEditMenuMove() {
            // Move entry of the edit menu, built the same way as DivEditMenuAdd with class
            // EM_ItemMove.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivEditMenuMove = @__ctrl;
            @__ctrl.ID = "DivEditMenuMove";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "EM_ItemMove EM_Item");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <i class=\"icon tmi-move\"></i>\r\n        "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivEditMenuChain 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivEditMenuChain() {
            // Chain entry, the last of the three edit-menu entries; the resource slice that
            // follows it in DivUpperRight starts the layer section.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivEditMenuChain = @__ctrl;
            @__ctrl.ID = "DivEditMenuChain";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "EM_ItemChain EM_Item");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <i class=\"icon tmi-chain\"></i>\r\n        "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control30 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control30() {
            // Label text comes from the global resource class Resource, key
            // BUILDING_SECTION_LAYER_LIGHT_SHUTTER, converted with the current culture; a null
            // resource object becomes an empty string. The label has no ID and no page field, so
            // code can reach it only through the control tree.
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            // Skin is applied before Text, so the text assigned next is not replaced by a theme
            // value.
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUILDING_SECTION_LAYER_LIGHT_SHUTTER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivLayerActor 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivLayerActor() {
            // Selectable entry for the layer_actor layer; its description label,
            // __BuildControl__control30, is placed directly before it by
            // __BuildControlDivUpperRight.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivLayerActor = @__ctrl;
            @__ctrl.ID = "DivLayerActor";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "EM_LayerSelection_Layer layer_actor");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <i class=\"icon tmi-lightblup\"></i>\r\n            "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control31 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control31() {
            // Label for the meteo layer, key BUILDING_SECTION_LAYER_MESSUREMENTS; it is placed
            // inside the LayerDescription layer_meteo div.
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUILDING_SECTION_LAYER_MESSUREMENTS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivLayerMeteo 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivLayerMeteo() {
            // Selectable entry for layer_meteo with a chart icon; it shares the layer_meteo class
            // with its description div so both can be addressed together.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivLayerMeteo = @__ctrl;
            @__ctrl.ID = "DivLayerMeteo";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "EM_LayerSelection_Layer layer_meteo");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <i class=\"icon tmi-chart\"></i>\r\n            "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control32 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control32() {
            // Label for the sensor layer, key BUILDING_SECTION_LAYER_SENSORS.
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUILDING_SECTION_LAYER_SENSORS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivLayerSensor 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivLayerSensor() {
            // Selectable entry for layer_sensor, shown with a round alert icon.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivLayerSensor = @__ctrl;
            @__ctrl.ID = "DivLayerSensor";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "EM_LayerSelection_Layer layer_sensor");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <i class=\"icon tmi-alert-round\"></i>\r\n            "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control33 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control33() {
            // Label for the switch layer, key BUILDING_SECTION_LAYER_SWITCH.
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUILDING_SECTION_LAYER_SWITCH"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivLayerSwitch 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivLayerSwitch() {
            // Selectable entry for layer_switch.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivLayerSwitch = @__ctrl;
            @__ctrl.ID = "DivLayerSwitch";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "EM_LayerSelection_Layer layer_switch");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <i class=\"icon tmi-switch\"></i>\r\n            "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control34 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control34() {
            // Label for the indicator layer, whose resource key is
            // BUILDING_SECTION_LAYER_SIGNALISATION.
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUILDING_SECTION_LAYER_SIGNALISATION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivLayerIndicator 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivLayerIndicator() {
            // Selectable entry for layer_indicator, matched to the description div classed
            // layer_indicator.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivLayerIndicator = @__ctrl;
            @__ctrl.ID = "DivLayerIndicator";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "EM_LayerSelection_Layer layer_indicator");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <i class=\"icon tmi-center-signal\"></i>\r\n            "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control35 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control35() {
            // Label for the audio/video layer, key BUILDING_SECTION_LAYER_AUDIO_VIDEO.
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUILDING_SECTION_LAYER_AUDIO_VIDEO"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivLayerAudioVideo 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivLayerAudioVideo() {
            // Last selectable layer entry, layer_audiovideo; the literal after it closes the layer
            // section and the edit menu.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivLayerAudioVideo = @__ctrl;
            @__ctrl.ID = "DivLayerAudioVideo";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "EM_LayerSelection_Layer layer_audiovideo");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <i class=\"icon tmi-music\"></i>\r\n            "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivAdditionalIconZoom 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivAdditionalIconZoom() {
            // Zoom icon in the additional-icons row; it is visible from the start, unlike the
            // grid-mode and delete icons.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivAdditionalIconZoom = @__ctrl;
            @__ctrl.ID = "DivAdditionalIconZoom";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "ZoomIcon");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <i class=\"icon tmi-zoom-plus\"></i>\r\n        "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivAdditionalIconConfig 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivAdditionalIconConfig() {
            // Configuration icon, also visible from the start.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivAdditionalIconConfig = @__ctrl;
            @__ctrl.ID = "DivAdditionalIconConfig";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "ConfigIcon");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <i class=\"icon tmi-gear2\"></i>\r\n        "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivAdditionalIconGridMode 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivAdditionalIconGridMode() {
            // Grid-mode icon, hidden by an inline display: none; it shows only after something
            // changes that style.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivAdditionalIconGridMode = @__ctrl;
            @__ctrl.ID = "DivAdditionalIconGridMode";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "GridModeIcon");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <i class=\"icon tmi-foursquare\"></i>\r\n        "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivAdditionalIconDelete 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivAdditionalIconDelete() {
            // Delete icon, hidden from the start like the grid-mode icon.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivAdditionalIconDelete = @__ctrl;
            @__ctrl.ID = "DivAdditionalIconDelete";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "TrashIcon");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <i class=\"icon tmi-trash\"></i>\r\n        "));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivUpperRight 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivUpperRight() {
            // Builds the fixed top-right overlay: a central logo with a pen icon, the edit menu
            // with three entries, a layer section in which each layer is a description div with a
            // localized label followed by its selectable entry, and a row of additional icons.
            // Fixed positioning with z-index 99 keeps it in place relative to the viewport.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivUpperRight = @__ctrl;
            @__ctrl.ID = "DivUpperRight";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position: fixed; top: 0; right: 0; z-index: 99");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    <div class=\"EM_CentralActivationLogo\">\r\n        <i class=\"icon tmi-pen\"></i>\r\n    </div>\r\n    <div class=\"EM_EditMenu\">\r\n        <div class=\"EM_Background\"></div>\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControlDivEditMenuAdd();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControlDivEditMenuMove();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3 = this.@__BuildControlDivEditMenuChain();
            @__parser.AddParsedSubObject(@__ctrl3);
            // Markup between the chain entry and the first layer label comes from the string
            // resource at offset 21110 with length 475; the div nesting in this method only
            // balances if that slice leaves two divs open, so it must change together with the
            // closing literals.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(21110, 475, true));
            global::System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControl__control30();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5 = this.@__BuildControlDivLayerActor();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n            <div class=\"LayerDescription layer_meteo\">\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl6 = this.@__BuildControl__control31();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl7 = this.@__BuildControlDivLayerMeteo();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n            <div class=\"LayerDescription layer_sensor\">\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl8 = this.@__BuildControl__control32();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl9 = this.@__BuildControlDivLayerSensor();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n            <div class=\"LayerDescription layer_switch\">\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl10 = this.@__BuildControl__control33();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl11 = this.@__BuildControlDivLayerSwitch();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n            <div class=\"LayerDescription layer_indicator\">\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl12 = this.@__BuildControl__control34();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl13 = this.@__BuildControlDivLayerIndicator();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n            <div class=\"LayerDescription layer_audiovideo\">\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl14 = this.@__BuildControl__control35();
            @__parser.AddParsedSubObject(@__ctrl14);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl15 = this.@__BuildControlDivLayerAudioVideo();
            @__parser.AddParsedSubObject(@__ctrl15);
            // Closes two divs, one opened by the resource slice and the EM_EditMenu div from the
            // first literal, then opens EM_AdditionalIcons.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n\r\n    <div class=\"EM_AdditionalIcons\">\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl16 = this.@__BuildControlDivAdditionalIconZoom();
            @__parser.AddParsedSubObject(@__ctrl16);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl17 = this.@__BuildControlDivAdditionalIconConfig();
            @__parser.AddParsedSubObject(@__ctrl17);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl18 = this.@__BuildControlDivAdditionalIconGridMode();
            @__parser.AddParsedSubObject(@__ctrl18);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl19 = this.@__BuildControlDivAdditionalIconDelete();
            @__parser.AddParsedSubObject(@__ctrl19);
            // Closes EM_AdditionalIcons, the last element of the overlay.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n"));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlimageMap 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlImage @__BuildControlimageMap() {
            // Main map image with empty Src and Alt; it shows nothing until a source is assigned.
            // The ondragstart handler returning false stops the browser's native image drag when
            // the user drags across the image.
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlImage)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlImage))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlImage();
            }
            this.imageMap = @__ctrl;
            @__ctrl.ID = "imageMap";
            @__ctrl.Alt = "";
            @__ctrl.Src = "";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("ondragstart", "return false;");
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivMapElements 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivMapElements() {
            // Empty container div with a page field, reachable for adding content at runtime;
            // nothing is added to it here.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivMapElements = @__ctrl;
            @__ctrl.ID = "DivMapElements";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivFrames 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivFrames() {
            // Second empty container div, next to DivMapElements and likewise filled by nothing in
            // this class.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivFrames = @__ctrl;
            @__ctrl.ID = "DivFrames";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlFloorPlanButton 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlFloorPlanButton() {
            // A div styled only by classes; it has no server Click event, so any action on it
            // comes from client-side code or styles.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.FloorPlanButton = @__ctrl;
            @__ctrl.ID = "FloorPlanButton";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "tmi-floormap EM_FloorPlanButton");
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlMap_Schnitt 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlMap_Schnitt() {
            // <map> element whose name matches usemap="#Map_Schnitt" on GebauedeMapImg2; renaming
            // one without the other breaks the link. name is set as a raw attribute, so it stays
            // Map_Schnitt even where the rendered id could differ. No areas are added here.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("map");
            this.Map_Schnitt = @__ctrl;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("name", "Map_Schnitt");
            @__ctrl.ID = "Map_Schnitt";
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlGebauedeMapImg2 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlImage @__BuildControlGebauedeMapImg2() {
            // Image bound to the Map_Schnitt map through usemap; like imageMap, its Src is not set
            // here.
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlImage)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlImage))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlImage();
            }
            this.GebauedeMapImg2 = @__ctrl;
            @__ctrl.Alt = "";
            @__ctrl.ID = "GebauedeMapImg2";
            // Border is set through the typed property, so it renders as the border attribute with
            // value 0.
            @__ctrl.Border = ((int)(0));
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("usemap", "#Map_Schnitt");
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDivBody 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivBody() {
            // Map area: the image, the element and frame containers, the floor plan button, and an
            // EM_FloorPlan div holding the image map and its image. Order matters for stacking,
            // since later siblings paint over earlier ones when they overlap without an explicit
            // z-index.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivBody = @__ctrl;
            @__ctrl.ID = "DivBody";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl1 = this.@__BuildControlimageMap();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControlDivMapElements();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3 = this.@__BuildControlDivFrames();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4 = this.@__BuildControlFloorPlanButton();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    <div id=\"FloorPlanMap\" class=\"EM_FloorPlan\">\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5 = this.@__BuildControlMap_Schnitt();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl6 = this.@__BuildControlGebauedeMapImg2();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n"));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlAniamtedLoading 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlImage @__BuildControlAniamtedLoading() {
            // Loading spinner image shown at 40 by 40 pixels and 0.3 opacity. It sits inside
            // markup opened by the resource slice before it and closed by the literal after it in
            // __BuildControlMainForm.
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlImage)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlImage))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlImage();
            }
            this.AniamtedLoading = @__ctrl;
            @__ctrl.ID = "AniamtedLoading";
            @__ctrl.Alt = "";
            // Src goes through the HtmlImage property, so the leading ~ is resolved to the
            // application root when rendering.
            @__ctrl.Src = "~/Theme/Symbols/loading_animated.gif?new";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width: 40px; height: 40px; opacity: 0.3");
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control36 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control36() {
            // Help-bubble label, key MAP_ADD_HELP_YOU. Its classes are written as a raw class
            // attribute rather than through CssClass as labels 39 and 40 do; both routes end up in
            // the rendered class attribute.
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "white font-12");
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "MAP_ADD_HELP_YOU"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control37 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControl__control37() {
            // Yes button in the help bubble, an instance of the BootstrapButton user control.
            // InitializeAsUserControl runs first so the control's own tree is built against this
            // page before its properties are assigned. Height, Width and colors are passed as
            // strings.
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // Height "20" and Width "70" make this the small variant; the dialog buttons further
            // down use "40" and "150".
            @__ctrl.Height = "20";
            @__ctrl.Width = "70";
            @__ctrl.Color = "alien";
            @__ctrl.TextColor = "black";
            // ClientClick holds the client call ShowPopUpIntegrate(), which the button user
            // control is given as its client-side click action.
            @__ctrl.ClientClick = "ShowPopUpIntegrate()";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_YES"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control38 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control38() {
            // "Don't show" label with class font-10. Its onclick fades the help bubble out over 50
            // milliseconds, then fades in the element with id
            // confirmRemoveEndpointAssistantContainer, using jQuery.
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-10");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onclick", "$(\'#CanWeHelpYouContainer\').fadeOut(50);$(\'#confirmRemoveEndpointAssistantContainer\').fadeIn();");
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "MAP_ADD_DONT_SHOW"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlCanWeHelpYouContainer 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlCanWeHelpYouContainer() {
            // Speech-bubble div, 160 by 110 pixels, starting hidden. Its z-index of 10000 puts it
            // above the debug span at 1000 and the top-right overlay at 99 once it is shown.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.CanWeHelpYouContainer = @__ctrl;
            @__ctrl.ID = "CanWeHelpYouContainer";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "centerChildren speech-bubble");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width: 160px; height: 110px; z-index: 10000; display: none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Bubble content before the help label comes from the string resource at offset 21585
            // with length 297; the literal after the label closes one div, so that slice must
            // leave one open.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(21585, 297, true));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control36();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div class=\"center-block\" style=\"display: flex; flex-direction: column; justify-content: space-around; align-items:center; text-align: center;\">\r\n        <div style=\"margin-top: 12px;\">\r\n            "));
            // The local is typed as the base UserControls_BootstrapButton while the builder
            // returns the derived ASP class, so only base members are used here.
            global::UserControls_BootstrapButton @__ctrl2 = this.@__BuildControl__control37();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n        <div style=\"color: dimgray; margin-top: 8px;\">\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control38();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n"));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control39 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control39() {
            // Dialog title label, key POPUP_DISABLE_CLICK_TO_INTERGRATE_TITLE, styled through
            // CssClass font-16.
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.CssClass = "font-16";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "POPUP_DISABLE_CLICK_TO_INTERGRATE_TITLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control40 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control40() {
            // Dialog description label, key POPUP_DISABLE_CLICK_TO_INTERGRATE_DESC, styled with
            // font-12.
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.CssClass = "font-12";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "POPUP_DISABLE_CLICK_TO_INTERGRATE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control41 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControl__control41() {
            // Red confirm button. Its ClientClick clicks #DisablePopUpIntegrate through jQuery,
            // and that selector matches only because that button uses ClientIDMode.Static; the
            // resulting postback reaches DisablePopUpIntegrate_OnClick.
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.Height = "40";
            @__ctrl.Width = "150";
            @__ctrl.Color = "red";
            @__ctrl.TextColor = "white";
            @__ctrl.ClientClick = "$(\'#DisablePopUpIntegrate\').click();";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_YES_DISABLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControl__control42 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControl__control42() {
            // Cancel button: its ClientClick only fades out the element with id
            // confirmRemoveEndpointAssistantContainer.
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.Height = "40";
            @__ctrl.Width = "150";
            @__ctrl.Color = "alien";
            @__ctrl.TextColor = "black";
            @__ctrl.ClientClick = "$(\'#confirmRemoveEndpointAssistantContainer\').fadeOut()";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NO_CHANGE_NOTHING"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlDisablePopUpIntegrate 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlDisablePopUpIntegrate() {
            // Hidden server trigger for the disable confirmation. Static ClientIDMode fixes its
            // rendered id as DisablePopUpIntegrate, which the client call set up in
            // __BuildControl__control41 depends on. It sits directly in MainForm, not in the
            // UpdatePanel template, and sets no TemplateControl.
            global::System.Web.UI.WebControls.Button @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.DisablePopUpIntegrate = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "DisablePopUpIntegrate";
            @__ctrl.ClientIDMode = global::System.Web.UI.ClientIDMode.Static;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Style", "display: none");
            // Click is handled by DisablePopUpIntegrate_OnClick on the base page type.
            @__ctrl.Click += new global::System.EventHandler(this.DisablePopUpIntegrate_OnClick);
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlMainForm 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlForm @__BuildControlMainForm() {
            // Server form holding everything interactive: the ScriptManager first, then the
            // UpdatePanel, the debug span, the #title div with PanelName2, the top-right overlay,
            // the map body, resource markup around the loading image, the help bubble, the
            // disable-confirmation dialog and its hidden trigger.
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            global::System.IServiceProvider ctx = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((ctx != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlForm)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlForm();
            }
            this.MainForm = @__ctrl;
            @__ctrl.ID = "MainForm";
            // Action is set to an empty string here, so no target URL is given through markup.
            @__ctrl.Action = "";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            // The ScriptManager must come before UpdatePanelMain in the tree, since the panel
            // looks for it on the page when it initializes.
            global::System.Web.UI.ScriptManager @__ctrl1 = this.@__BuildControlMainScriptManager();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.UpdatePanel @__ctrl2 = this.@__BuildControlUpdatePanelMain();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3 = this.@__BuildControlSpanDebug();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n<div id=\"title\" style=\"position: absolute; top: 0; left: 0\">\r\n    "));
            global::System.Web.UI.WebControls.Literal @__ctrl4 = this.@__BuildControlPanelName2();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n</div>\r\n\r\n"));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5 = this.@__BuildControlDivUpperRight();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl6 = this.@__BuildControlDivBody();
            @__parser.AddParsedSubObject(@__ctrl6);
            // Resource slice at offset 21882 with length 1079 opens the container that holds the
            // loading image; the literal after the image closes it.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(21882, 1079, true));
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl7 = this.@__BuildControlAniamtedLoading();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n</div>\r\n\r\n\r\n\r\n\r\n"));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl8 = this.@__BuildControlCanWeHelpYouContainer();
            @__parser.AddParsedSubObject(@__ctrl8);
            // Resource slice at offset 22961 with length 312 starts the confirmation dialog before
            // its title label; the literals that follow close its inner and outer divs.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(22961, 312, true));
            global::System.Web.UI.WebControls.Label @__ctrl9 = this.@__BuildControl__control39();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"clearsmallSpace\"></div>\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl10 = this.@__BuildControl__control40();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div class=\"clearsmallSpace\"></div>\r\n    <div class=\"mt-4 align-left\">\r\n        "));
            global::UserControls_BootstrapButton @__ctrl11 = this.@__BuildControl__control41();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div class=\"mt-4 align-right\">\r\n        "));
            global::UserControls_BootstrapButton @__ctrl12 = this.@__BuildControl__control42();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n</div>\r\n"));
            // Built last, after both dialog buttons, and still inside MainForm so its postback
            // carries the form data.
            global::System.Web.UI.WebControls.Button @__ctrl13 = this.@__BuildControlDisablePopUpIntegrate();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlPageDiv 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageDiv() {
            // Wraps a plain HTML form with id Daten and hidden input ADS, followed by the server
            // form. The plain form is a sibling of MainForm rather than nested, because HTML
            // forbids nested forms; its empty action posts to the current URL.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.PageDiv = @__ctrl;
            @__ctrl.ID = "PageDiv";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n<form id=\"Daten\" method=\"post\" action=\"\">\r\n    <input type=\"hidden\" id=\"ADS\" name=\"ADS\" value=\"\"/>\r\n</form>\r\n\r\n"));
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl1 = this.@__BuildControlMainForm();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }

        /// <summary>
        /// BuildControlPageBody 构建方法。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageBody() {
            // Builds <body> as an HtmlGenericControl so code on the base page can reach it through
            // PageBody; after PageDiv it appends a final resource slice at offset 23273 with
            // length 506.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("body");
            this.PageBody = @__ctrl;
            @__ctrl.ID = "PageBody";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControlPageDiv();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(23273, 506, true));
            return @__ctrl;
        }

        /// <summary>
        /// Root of the tree. InitializeCulture runs first so every resource-based label and button
        /// text built below resolves in the culture chosen there; then come the doctype and
        /// &lt;html&gt; literal, the head, the body and the closing tag.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_map_showmap_aspx @__ctrl) {
            this.InitializeCulture();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The XHTML 1.0 Transitional doctype decides the browser's rendering mode, which
            // affects how all the linked stylesheets are applied.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n\r\n<html xmlns=\"http://www.w3.org/1999/xhtml\">\r\n"));
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl1 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControlPageBody();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n</html>"));
        }

        /// <summary>
        /// Runtime entry point for building the page. The base call comes first, then the string
        /// resource pointer is installed at offset 0 before __BuildControlTree, because
        /// resource-based literals read from it while they are created; the file dependencies are
        /// attached next and request validation is switched on last.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            base.SetStringResourcePointer(global::ASP.panels_computer_map_showmap_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_map_showmap_aspx.@__fileDependencies);
            // Makes later reads of form, query string and cookie values run ASP.NET request
            // validation, which throws HttpRequestValidationException when a value fails it.
            this.Request.ValidateInput();
        }

        /// <summary>
        /// Returns a fixed number for this page type; the runtime uses it to tie view state to the
        /// page type, so it has to stay the same across instances.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return -2060180074;
        }

        /// <summary>
        /// Forwards to the base Page implementation, which runs the page life cycle,
        /// FrameworkInitialize included.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
