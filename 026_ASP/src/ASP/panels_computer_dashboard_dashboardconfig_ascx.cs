/*
 * Builds the visible tree of a dashboard settings panel, with a title, a settings button, a "most
 * used" count drop-down and six menu categories, each made of a button and a placeholder.
 * FrameworkInitialize points the control at a shared string resource and then calls
 * __BuildControlTree, which appends literal HTML and server controls to this control in display
 * order. Each __BuildControl method makes one control, asking
 * WebObjectActivatorStandIn.WebObjectActivator for an instance when that provider is not null and
 * using new otherwise. It then stores the control in a base-class member, sets its ID, text and
 * style, and returns it. The static resource object is read once, by the first constructor, and
 * shared by every later instance.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Globalization;
    using System.Resources;
    
    
    /// <summary>
    /// ConfigTitle, Menu, the placeholders and the other members assigned below are not declared in
    /// this class, so they are members of the base type Panels_Computer_Dashboard_DashboardConfig.
    /// ConfigDashboardBtn_OnClick also comes from there. Renaming any of them in the base type
    /// breaks the assignments here.
    /// </summary>
    public class panels_computer_dashboard_dashboardconfig_ascx : global::Panels_Computer_Dashboard_DashboardConfig {
        
        /// <summary>
        /// Per-AppDomain flag that is set once the first constructor has stored the string
        /// resource. It is read and written without a lock, so two instances built at the same
        /// moment can each call ReadStringResource, and the later assignment is kept.
        /// </summary>
        static bool __initialized;
        
        /// <summary>
        /// Opaque object returned by ReadStringResource. FrameworkInitialize hands it to
        /// SetStringResourcePointer, and both CreateResourceBasedLiteralControl calls in
        /// __BuildControlTree read their character spans from it.
        /// </summary>
        static object __stringResource;
        
        /// <summary>
        /// DebuggerNonUserCode makes debuggers step over this constructor and every builder method
        /// by default, so breakpoints have to be set inside them explicitly.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_dashboard_dashboardconfig_ascx() {
            // Sets the app-relative path this control reports, which the base template control
            // uses to resolve "~" paths and local resources. It is assigned before anything else
            // so that later steps see it.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Dashboard/DashboardConfig.ascx";
            // The flag is set only after ReadStringResource returns. If that call throws, the flag
            // stays false and the next construction tries again.
            if ((global::ASP.panels_computer_dashboard_dashboardconfig_ascx.__initialized == false)) {
                global::ASP.panels_computer_dashboard_dashboardconfig_ascx.__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_dashboard_dashboardconfig_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the "ConfigTitle" label with class "font-20" and the localized
        /// DASHBOARD_SETTINGS text. __BuildControlTree adds it as the first server control of the
        /// panel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControlConfigTitle() {
            System.IServiceProvider serviceProvider;
            System.Web.UI.WebControls.Label @__ctrl;
            // The provider is read into a local first, but GetService is then called through the
            // static property again, not through the local. If GetService returns null, the cast
            // gives null and the next member access throws. If it returns another type, the cast
            // throws InvalidCastException.
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            
            #line 95 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            // The member is assigned before any property is set, so code in the base type holding
            // ConfigTitle sees the same instance that is configured below.
            this.ConfigTitle = @__ctrl;
            
            #line default
            #line hidden
            // The page theme's skin is applied first. CssClass and Text are set after it, so they
            // replace any skin values for those two properties.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ConfigTitle";
            
            #line 95 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            
            #line default
            #line hidden
            @__ctrl.CssClass = "font-20";
            
            #line 95 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            // GetGlobalResourceObject looks up the DASHBOARD_SETTINGS key in the global resource
            // class "Resource" for the current UI culture. If the key is missing, the lookup
            // yields null, and Convert.ToString turns null into an empty string, so the label
            // renders blank rather than failing.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DASHBOARD_SETTINGS"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "ConfigDashboardBtn" user control, sets its layout values, icon and
        /// localized text, and subscribes the base type's ConfigDashboardBtn_OnClick to its Click
        /// event.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlConfigDashboardBtn() {
            System.IServiceProvider serviceProvider;
            usercontrols_button_ascx @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            
            #line 99 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.ConfigDashboardBtn = @__ctrl;
            
            #line default
            #line hidden
            // A user control created in code needs InitializeAsUserControl to build its own child
            // tree and join this page. It replaces the ApplyStyleSheetSkin call that the plain web
            // controls get.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigDashboardBtn";
            
            #line 99 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            
            #line default
            #line hidden
            
            #line 99 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            // TextX, Width and SymbolX are given as integers here. The bootstrap buttons below
            // take IconX as the string "15", so the two button types are not interchangeable
            // without changing these assignments.
            @__ctrl.TextX = 50;
            
            #line default
            #line hidden
            
            #line 99 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Width = 170;
            
            #line default
            #line hidden
            
            #line 99 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            // Symbol and SymbolColor are plain strings passed through to usercontrols_button_ascx;
            // nothing here checks them.
            @__ctrl.Symbol = "tmi-settings";
            
            #line default
            #line hidden
            
            #line 99 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.SymbolX = 15;
            
            #line default
            #line hidden
            
            #line 99 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.SymbolColor = "blue";
            
            #line default
            #line hidden
            
            #line 99 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "TAB_ASSISTANT_SUB_SETTINGS"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            // The handler is attached each time the tree is built, that is, once per control
            // instance. A postback click is routed to ConfigDashboardBtn_OnClick only because this
            // subscription happens during FrameworkInitialize, before events are raised.
            @__ctrl.Click += new System.EventHandler(this.ConfigDashboardBtn_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a label with no ID and no member, holding the localized
        /// DASHBOARD_CONFIG_ONLY_ON_TABLET_OR_PC text. It can be reached only through the Controls
        /// collection, and the framework gives it an automatic ID if it needs one.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControl__control2() {
            System.IServiceProvider serviceProvider;
            System.Web.UI.WebControls.Label @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // The skin is applied before Text is set, the same order as for the named labels, so
            // the localized text overrides any skinned text.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DASHBOARD_CONFIG_ONLY_ON_TABLET_OR_PC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "Label1" heading label with class "font-20" and the
        /// DASHBOARD_QUICK_ACCESS_SETTINGS text. __BuildControlTree places it above the
        /// quick-access drop-down.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControlLabel1() {
            System.IServiceProvider serviceProvider;
            System.Web.UI.WebControls.Label @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            
            #line 110 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            // Stored in the base member Label1 before configuration, matching the pattern of
            // ConfigTitle.
            this.Label1 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Label1";
            
            #line 110 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            
            #line default
            #line hidden
            @__ctrl.CssClass = "font-20";
            
            #line 110 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DASHBOARD_QUICK_ACCESS_SETTINGS"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an unnamed label with the DASHBOARD_QUICK_ACCESS_NUMBER_OF_MOST_USED text. It
        /// sits in the same wrapper div as AmmountMostUsedToDisplay, just before it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControl__control3() {
            System.IServiceProvider serviceProvider;
            System.Web.UI.WebControls.Label @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DASHBOARD_QUICK_ACCESS_NUMBER_OF_MOST_USED"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first drop-down entry. It is the only item whose Text comes from a resource
        /// (the NONE key) while its Value is the fixed string "0", so a selected value of "0"
        /// carries no display text of its own.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control5() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            // List items are always made with new and never through the activator provider, unlike
            // the controls above.
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "0";
            
            #line 115 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "NONE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the entry for 1. From here on each item uses the same literal for Text and Value,
        /// so the posted value and the shown text match.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control6() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 116 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "1";
            
            #line default
            #line hidden
            
            #line 116 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "1";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry for 2, with the same Text and Value as the other numeric items.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control7() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 117 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "2";
            
            #line default
            #line hidden
            
            #line 117 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "2";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry for 3.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control8() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 118 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "3";
            
            #line default
            #line hidden
            
            #line 118 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "3";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry for 4.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control9() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 119 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "4";
            
            #line default
            #line hidden
            
            #line 119 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "4";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry for 5.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control10() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 120 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "5";
            
            #line default
            #line hidden
            
            #line 120 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "5";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry for 6.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control11() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 121 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "6";
            
            #line default
            #line hidden
            
            #line 121 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "6";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry for 7.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control12() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 122 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "7";
            
            #line default
            #line hidden
            
            #line 122 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "7";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry for 8.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control13() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 123 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "8";
            
            #line default
            #line hidden
            
            #line 123 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "8";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry for 9.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control14() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 124 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "9";
            
            #line default
            #line hidden
            
            #line 124 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "9";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry for 10, the last value in the unbroken run from 1 to 10.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control15() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 125 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "10";
            
            #line default
            #line hidden
            
            #line 125 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "10";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// After 10 the values jump to 12 and then 15. Any code that parses the selected value must
        /// accept these gaps: there are no entries for 11, 13 or 14.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control16() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 126 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "12";
            
            #line default
            #line hidden
            
            #line 126 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "12";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry for 15, the largest value offered.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control17() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            
            #line 127 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = "15";
            
            #line default
            #line hidden
            
            #line 127 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Value = "15";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the given item collection with thirteen entries in this order: 0 (NONE), 1 through
        /// 10, 12 and 15. Display order equals add order. No item is marked Selected, so a
        /// DropDownList with these items starts on index 0, the NONE entry, unless other code
        /// selects a different one.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control4(System.Web.UI.WebControls.ListItemCollection __ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.__BuildControl__control5();
            // Each item is built by its own method and appended immediately. Adding a value means
            // adding a builder and an Add call at the matching position.
            __ctrl.Add(@__ctrl1);
            
            #line 116 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl2;
@__ctrl2 = this.__BuildControl__control6();
__ctrl.Add(@__ctrl2);

            
            #line 117 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl3;
@__ctrl3 = this.__BuildControl__control7();
__ctrl.Add(@__ctrl3);

            
            #line 118 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl4;
@__ctrl4 = this.__BuildControl__control8();
__ctrl.Add(@__ctrl4);

            
            #line 119 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl5;
@__ctrl5 = this.__BuildControl__control9();
__ctrl.Add(@__ctrl5);

            
            #line 120 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl6;
@__ctrl6 = this.__BuildControl__control10();
__ctrl.Add(@__ctrl6);

            
            #line 121 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl7;
@__ctrl7 = this.__BuildControl__control11();
__ctrl.Add(@__ctrl7);

            
            #line 122 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl8;
@__ctrl8 = this.__BuildControl__control12();
__ctrl.Add(@__ctrl8);

            
            #line 123 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl9;
@__ctrl9 = this.__BuildControl__control13();
__ctrl.Add(@__ctrl9);

            
            #line 124 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl10;
@__ctrl10 = this.__BuildControl__control14();
__ctrl.Add(@__ctrl10);

            
            #line 125 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl11;
@__ctrl11 = this.__BuildControl__control15();
__ctrl.Add(@__ctrl11);

            
            #line 126 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl12;
@__ctrl12 = this.__BuildControl__control16();
__ctrl.Add(@__ctrl12);

            
            #line 127 "Panels/Computer/Dashboard/DashboardConfig.ascx"

            System.Web.UI.WebControls.ListItem @__ctrl13;
@__ctrl13 = this.__BuildControl__control17();
__ctrl.Add(@__ctrl13);

            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates the "AmmountMostUsedToDisplay" drop-down, skins it, fixes its inline width and
        /// fills its items. Because the items are added while the tree is built, they exist on
        /// every request before view state is restored.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList __BuildControlAmmountMostUsedToDisplay() {
            System.IServiceProvider serviceProvider;
            System.Web.UI.WebControls.DropDownList @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            
            #line 114 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.AmmountMostUsedToDisplay = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The ID is set before the items are added, so the items belong to a control that
            // already has its final identity.
            @__ctrl.ID = "AmmountMostUsedToDisplay";
            
            #line 114 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width: 175px");
            
            #line default
            #line hidden
            // The Items collection of the new list is filled in place by __BuildControl__control4.
            // The list is returned with all thirteen entries already present.
            this.__BuildControl__control4(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "Menu" bootstrap button with the tmi-house icon and the localized TAB_MAP
        /// text. It is the only one of the six bootstrap buttons whose client click calls
        /// showHideBuilding rather than showHideConfigSubMenu.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_bootstrapbutton_ascx __BuildControlMenu() {
            System.IServiceProvider serviceProvider;
            usercontrols_bootstrapbutton_ascx @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            
            #line 134 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.Menu = @__ctrl;
            
            #line default
            #line hidden
            // Same user-control initialization as ConfigDashboardBtn, which gives the button its
            // own child tree and page link before its properties are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Menu";
            
            #line 134 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            
            #line default
            #line hidden
            
            #line 134 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Icon = "tmi-house";
            
            #line default
            #line hidden
            
            #line 134 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.IconX = "15";
            
            #line default
            #line hidden
            
            #line 134 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            // ClientClick is a script string for the browser, using jQuery's $ on the clicked
            // element. The server does not run it, so the target function has to exist in the
            // page's script.
            @__ctrl.ClientClick = "showHideBuilding($(this))";
            
            #line default
            #line hidden
            
            #line 134 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "TAB_MAP"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "BuildingSectionPlaceHolder" placeholder with no children. Code holding the
        /// member can add controls at this spot, inside the hidden buildingSectionDiv that the Menu
        /// button's script targets.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlBuildingSectionPlaceHolder() {
            System.IServiceProvider serviceProvider;
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            
            #line 139 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.BuildingSectionPlaceHolder = @__ctrl;
            
            #line default
            #line hidden
            // Placeholders get no skin call, only an ID, because they render no markup of their
            // own.
            @__ctrl.ID = "BuildingSectionPlaceHolder";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "ConfigMenuAssistents" button with the tmi-linewatch icon and the
        /// TAB_ASSISTANT text. Its client click uses the same showHideConfigSubMenu call as the
        /// Panels, Audio, Video and Information buttons.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_bootstrapbutton_ascx __BuildControlConfigMenuAssistents() {
            System.IServiceProvider serviceProvider;
            usercontrols_bootstrapbutton_ascx @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            
            #line 147 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.ConfigMenuAssistents = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigMenuAssistents";
            
            #line 147 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            
            #line default
            #line hidden
            
            #line 147 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Icon = "tmi-linewatch";
            
            #line default
            #line hidden
            
            #line 147 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.IconX = "15";
            
            #line default
            #line hidden
            
            #line 147 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.ClientClick = "showHideConfigSubMenu($(this))";
            
            #line default
            #line hidden
            
            #line 147 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "TAB_ASSISTANT"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "AssistantsPlaceHolder" placeholder. __BuildControlTree puts it inside a
        /// hidden menuSectionDiv that is written as literal text, not as a server control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlAssistantsPlaceHolder() {
            System.IServiceProvider serviceProvider;
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            
            #line 152 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.AssistantsPlaceHolder = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "AssistantsPlaceHolder";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "ConfigMenuPanels" button with the tmi-copy icon and the localized PANELS
        /// text. It is built only from within __BuildControlpanelPanel, which nests it inside the
        /// panelPanel div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_bootstrapbutton_ascx __BuildControlConfigMenuPanels() {
            System.IServiceProvider serviceProvider;
            usercontrols_bootstrapbutton_ascx @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            
            #line 156 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.ConfigMenuPanels = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigMenuPanels";
            
            #line 156 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            
            #line default
            #line hidden
            
            #line 156 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Icon = "tmi-copy";
            
            #line default
            #line hidden
            
            #line 156 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.IconX = "15";
            
            #line default
            #line hidden
            
            #line 156 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.ClientClick = "showHideConfigSubMenu($(this))";
            
            #line default
            #line hidden
            
            #line 156 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PANELS"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "PanelsPlaceHolder" placeholder, which is nested in panelPanel's hidden
        /// section.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlPanelsPlaceHolder() {
            System.IServiceProvider serviceProvider;
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            
            #line 161 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.PanelsPlaceHolder = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "PanelsPlaceHolder";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the server-side "panelPanel" div with class "w-100 configMenuCategory". Its
        /// children are whitespace, the Panels button, the opening tag of a hidden menuSectionDiv,
        /// PanelsPlaceHolder and the closing tags. Since the hidden div exists only as text split
        /// around the placeholder, moving or removing either literal breaks the HTML nesting.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlpanelPanel() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // The div is made with new and not through the activator provider. Only the
            // framework-typed controls and user controls above go through GetService.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 155 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.panelPanel = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "panelPanel";
            
            #line 155 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Attributes["class"] = "w-100 configMenuCategory";
            
            #line default
            #line hidden
            // Children are added through IParserAccessor, the same way the parser adds nested
            // markup. Rendering follows this add order.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_bootstrapbutton_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigMenuPanels();
            @__parser.AddParsedSubObject(@__ctrl1);
            // The adjacent string pieces form one literal. The display: none !important style
            // keeps the section hidden until client script changes it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            <div class=\"col-12 initial-hidden menuSectionDiv\" style=\"display: none !im" +
                    "portant\">\r\n                "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl2;
            @__ctrl2 = this.__BuildControlPanelsPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "ConfigMenuAudio" button with the tmi-music icon and the AUDIO text. Its
        /// only caller is __BuildControlaudioPanel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_bootstrapbutton_ascx __BuildControlConfigMenuAudio() {
            System.IServiceProvider serviceProvider;
            usercontrols_bootstrapbutton_ascx @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            
            #line 170 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.ConfigMenuAudio = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigMenuAudio";
            
            #line 170 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            
            #line default
            #line hidden
            
            #line 170 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Icon = "tmi-music";
            
            #line default
            #line hidden
            
            #line 170 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.IconX = "15";
            
            #line default
            #line hidden
            
            #line 170 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.ClientClick = "showHideConfigSubMenu($(this))";
            
            #line default
            #line hidden
            
            #line 170 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "AUDIO"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "AudioPlaceHolder" placeholder, which is nested in audioPanel's hidden
        /// section.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlAudioPlaceHolder() {
            System.IServiceProvider serviceProvider;
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            
            #line 175 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.AudioPlaceHolder = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "AudioPlaceHolder";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "audioPanel" div with the same structure as panelPanel: button, an opening
        /// literal for the hidden section, placeholder, closing literal. The same nesting rule
        /// applies to its two literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlaudioPanel() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 169 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.audioPanel = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "audioPanel";
            
            #line 169 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Attributes["class"] = "w-100 configMenuCategory";
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_bootstrapbutton_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigMenuAudio();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            <div class=\"col-12 initial-hidden menuSectionDiv\" style=\"display: none !im" +
                    "portant\">\r\n                "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl2;
            @__ctrl2 = this.__BuildControlAudioPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "ConfigMenuVideo" button with the tmi-camera-video icon and the VIDEO text.
        /// Its only caller is __BuildControlvideoPanel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_bootstrapbutton_ascx __BuildControlConfigMenuVideo() {
            System.IServiceProvider serviceProvider;
            usercontrols_bootstrapbutton_ascx @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            
            #line 179 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.ConfigMenuVideo = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigMenuVideo";
            
            #line 179 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            
            #line default
            #line hidden
            
            #line 179 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Icon = "tmi-camera-video";
            
            #line default
            #line hidden
            
            #line 179 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.IconX = "15";
            
            #line default
            #line hidden
            
            #line 179 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.ClientClick = "showHideConfigSubMenu($(this))";
            
            #line default
            #line hidden
            
            #line 179 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VIDEO"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "VideoPlaceHolder" placeholder, which is nested in videoPanel's hidden
        /// section.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlVideoPlaceHolder() {
            System.IServiceProvider serviceProvider;
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            
            #line 184 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.VideoPlaceHolder = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "VideoPlaceHolder";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "videoPanel" div with the same button, hidden section and placeholder layout
        /// as the Panels and Audio categories.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlvideoPanel() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 178 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.videoPanel = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "videoPanel";
            
            #line 178 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Attributes["class"] = "w-100 configMenuCategory";
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_bootstrapbutton_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigMenuVideo();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            <div class=\"col-12 initial-hidden menuSectionDiv\" style=\"display: none !im" +
                    "portant\">\r\n                "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl2;
            @__ctrl2 = this.__BuildControlVideoPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "Information" button with the tmi-globe icon and the INFORMATION text. Its
        /// only caller is __BuildControlinfoPanel.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_bootstrapbutton_ascx __BuildControlInformation() {
            System.IServiceProvider serviceProvider;
            usercontrols_bootstrapbutton_ascx @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            
            #line 188 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.Information = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Information";
            
            #line 188 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            
            #line default
            #line hidden
            
            #line 188 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Icon = "tmi-globe";
            
            #line default
            #line hidden
            
            #line 188 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.IconX = "15";
            
            #line default
            #line hidden
            
            #line 188 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.ClientClick = "showHideConfigSubMenu($(this))";
            
            #line default
            #line hidden
            
            #line 188 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "INFORMATION"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "InfoPlaceHolder" placeholder, which is nested in infoPanel's hidden
        /// section.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlInfoPlaceHolder() {
            System.IServiceProvider serviceProvider;
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            
            #line 193 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.InfoPlaceHolder = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "InfoPlaceHolder";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "infoPanel" div, the last category. Its structure matches the other three
        /// server-side category divs.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlinfoPanel() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 187 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            this.infoPanel = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "infoPanel";
            
            #line 187 "Panels/Computer/Dashboard/DashboardConfig.ascx"
            @__ctrl.Attributes["class"] = "w-100 configMenuCategory";
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_bootstrapbutton_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlInformation();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            <div class=\"col-12 initial-hidden menuSectionDiv\" style=\"display: none !im" +
                    "portant\">\r\n                "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl2;
            @__ctrl2 = this.__BuildControlInfoPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Appends the whole panel to the control passed in, which FrameworkInitialize passes as
        /// this. Literal fragments and fourteen server controls alternate in display order. Several
        /// literals close tags that an earlier fragment opened, so the fragments and controls must
        /// keep this exact sequence.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(panels_computer_dashboard_dashboardconfig_ascx __ctrl) {
            System.Web.UI.WebControls.Label @__ctrl1;
            usercontrols_button_ascx @__ctrl2;
            System.Web.UI.WebControls.Label @__ctrl3;
            System.Web.UI.WebControls.Label @__ctrl4;
            System.Web.UI.WebControls.Label @__ctrl5;
            System.Web.UI.WebControls.DropDownList @__ctrl6;
            usercontrols_bootstrapbutton_ascx @__ctrl7;
            System.Web.UI.WebControls.PlaceHolder @__ctrl8;
            usercontrols_bootstrapbutton_ascx @__ctrl9;
            System.Web.UI.WebControls.PlaceHolder @__ctrl10;
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl11;
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl12;
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl13;
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl14;
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // The opening literal starts the ConfigOverlay wrapper and the first column div that
            // holds the title.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<div class=\"ConfigOverlay\">\r\n\r\n    <div class=\"col-12 pt-3 inline-cente" +
                    "r\">\r\n\r\n        "));
            @__ctrl1 = this.__BuildControlConfigTitle();
            @__parser.AddParsedSubObject(@__ctrl1);
            // Takes 506 characters starting at offset 0 of the string resource set in
            // FrameworkInitialize, with the ASCII-only flag set. This markup lies between the
            // title and the settings button.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 506, true));
            @__ctrl2 = this.__BuildControlConfigDashboardBtn();
            @__parser.AddParsedSubObject(@__ctrl2);
            // This literal begins with a closing div that pairs with an element opened in an
            // earlier fragment. It then opens the div with the four hidden-xl, hidden-lg,
            // hidden-md and hidden-sm classes that holds the unnamed notice label.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div class=\"hidden-xl hidden-lg hidden-md hidden-sm\">\r\n" +
                    "                "));
            @__ctrl3 = this.__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n\r\n        </div>\r\n        \r\n        <div></div>\r\n        \r\n\r\n        <div cl" +
                    "ass=\"clearLargeSpace\"></div>\r\n\r\n        "));
            // Label1 heads the quick-access part and is followed by the gradientLine-long divider
            // in the next literal.
            @__ctrl4 = this.__BuildControlLabel1();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"w-100 gradientLine-long\"></div>\r\n\r\n        <div class=\"cle" +
                    "arMediumSpace\"></div>\r\n        \r\n        \r\n         <div class=\"w-100 configMe" +
                    "nuMostUsed inline-center\">        \r\n             "));
            // The unnamed label and the drop-down share the configMenuMostUsed wrapper, which the
            // literal before this call opens and the literal after the drop-down closes.
            @__ctrl5 = this.__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n               <div class=\"clearsmallSpace\"></div>\r\n                "));
            @__ctrl6 = this.__BuildControlAmmountMostUsedToDisplay();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n         </div>\r\n        \r\n         <div class=\"clearsmallSpace\"></div>\r\n\r\n       " +
                    " <div class=\"w-100\">\r\n            "));
            // Menu sits in its own w-100 div, directly above the hidden buildingSectionDiv whose
            // placeholder is added next.
            @__ctrl7 = this.__BuildControlMenu();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n        <div class=\"col-12 initial-hidden buildingSectionDiv\" sty" +
                    "le=\"display: none !important\">\r\n            "));
            @__ctrl8 = this.__BuildControlBuildingSectionPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n        \r\n        \r\n          <div class=\"clearsmallSpace\"></div>" +
                    "\r\n\r\n        <div class=\"w-100 configMenuCategory\">\r\n            "));
            // Unlike the Panels, Audio, Video and Information categories, the Assistants category
            // div and its hidden section are literal text. Only those other four categories can be
            // reached from server code through a member.
            @__ctrl9 = this.__BuildControlConfigMenuAssistents();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            <div class=\"col-12 initial-hidden menuSectionDiv\" style=\"display: none !" +
                    "important\">\r\n                "));
            @__ctrl10 = this.__BuildControlAssistantsPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n        \r\n        \r\n          <div class=\"cle" +
                    "arsmallSpace\"></div>\r\n        \r\n         "));
            // The four server-side category divs follow in order, each separated by a
            // clearsmallSpace literal.
            @__ctrl11 = this.__BuildControlpanelPanel();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n         <div class=\"clearsmallSpace\"></div>\r\n        \r\n         "));
            @__ctrl12 = this.__BuildControlaudioPanel();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        <div class=\"clearsmallSpace\"></div>\r\n        \r\n         "));
            @__ctrl13 = this.__BuildControlvideoPanel();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n         <div class=\"clearsmallSpace\"></div>\r\n        \r\n         "));
            @__ctrl14 = this.__BuildControlinfoPanel();
            @__parser.AddParsedSubObject(@__ctrl14);
            // The second resource span starts at 506, where the first ended (0 + 506), and runs
            // 7999 characters, ending at offset 8504. The two spans together read the first 8505
            // characters of the resource with no gap or overlap, and this closing markup comes
            // after infoPanel.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(506, 7999, true));
        }
        
        /// <summary>
        /// Runs before the control is used. The base is initialized first, then the resource
        /// pointer is set, and then the tree is built. CreateResourceBasedLiteralControl reads
        /// through that pointer, so __BuildControlTree must not run before
        /// SetStringResourcePointer.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // This passes the static object that the first constructor stored. That object is
            // present because this instance's constructor ran before the framework calls this
            // method.
            this.SetStringResourcePointer(global::ASP.panels_computer_dashboard_dashboardconfig_ascx.__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
