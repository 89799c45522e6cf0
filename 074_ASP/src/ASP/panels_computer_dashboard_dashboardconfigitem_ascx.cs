/*
 * Builds the fixed control tree for one dashboard configuration entry and hands each named control
 * to the matching field of Panels_Computer_Dashboard_DashboardConfigItem, whose Page_Load then
 * fills them from a Favorite. FrameworkInitialize runs the base setup and then __BuildControlTree.
 * That method calls one builder per top-level control and puts literal HTML between them with
 * AddParsedSubObject, so call order is render order. Nested builders work the same way:
 * ExtraConfigPanel holds the description editor and PrioPanel, and PrioPanel holds a caption and a
 * dropdown of eight priorities valued 0 to 7.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_dashboard_dashboardconfigitem_ascx
    /// </summary>
    public class panels_computer_dashboard_dashboardconfigitem_ascx : global::Panels_Computer_Dashboard_DashboardConfigItem {
        
        /// <summary>
        /// Static, so one value is shared by every instance of this control. The first constructor
        /// call sets it to true, and later constructions find it already set and skip the branch.
        /// </summary>
        private static bool @__initialized;

        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_dashboard_dashboardconfigitem_ascx() {
            // Virtual path of the markup this tree is built from. It is set in the constructor, so
            // it is already in place when FrameworkInitialize builds the tree.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Dashboard/DashboardConfigItem.ascx";
            if ((global::ASP.panels_computer_dashboard_dashboardconfigitem_ascx.@__initialized == false)) {
                global::ASP.panels_computer_dashboard_dashboardconfigitem_ascx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlSelectedPriority() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            // If a WebObjectActivator is registered, it supplies the control through GetService,
            // and the cast expects a HiddenField back. If none is registered, the control is
            // constructed directly. Every activator-aware builder below makes the same choice.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            // Assigned to the inherited field before ID and Value are set. The field and the tree
            // therefore share one object, which the base class can read and change.
            this.SelectedPriority = @__ctrl;
            @__ctrl.ID = "SelectedPriority";
            // Starts at "0", the same value as the first dropdown item, PRIORITY_NOT_SET.
            @__ctrl.Value = "0";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldDescription() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            // Stored in the inherited field so the base class reaches this same hidden field
            // instance.
            this.HiddenFieldDescription = @__ctrl;
            @__ctrl.ID = "HiddenFieldDescription";
            // Starts empty. Page_Load fills DescTextBox with the description, not this field.
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlToogleItem() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ToogleItem = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // Set only after InitializeAsUserControl has tied the nested bootstrap button to this
            // Page and run its own initialization. The button's own content therefore exists
            // before its ID and display properties are assigned.
            @__ctrl.ID = "ToogleItem";
            @__ctrl.Icon = "tmi-eye";
            @__ctrl.IconSize = "20";
            @__ctrl.Height = "40";
            // Client handler run on click; $(this) passes the clicked element to
            // ToogleVisibilityBtn. Page_Load later adds type, entryName and btnVisible attributes
            // to this same button, so that data is available on the element.
            @__ctrl.ClientClick = "ToogleVisibilityBtn($(this))";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlItemLabel() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.ItemLabel = @__ctrl;
            // The theme skin is applied before any explicit property. Every value set after this
            // line therefore overrides whatever the skin supplied.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ItemLabel";
            return @__ctrl;
        }
        
        /// <summary>
        /// This label gets no ID and no field. It only shows the DISPLAYNAME caption next to the
        /// description box, so nothing else refers to it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control2() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The caption is looked up per request in the current culture. Convert.ToString turns
            // a null resource object into an empty string, so a missing entry shows as blank text.
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DISPLAYNAME"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlDescTextBox() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.DescTextBox = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DescTextBox";
            @__ctrl.CssClass = "descTextBox";
            // Fixed width of 250 pixels set through the Width property, whereas the priority
            // dropdown gets its width from an inline style attribute.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(250D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption label for the priority dropdown. PrioPanel places it in its own div just before
        /// the dropdown.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control3() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DISPLAY_PRIORITY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Each ListItem is created directly, without the activator. Values run from "0" for
        /// PRIORITY_NOT_SET, then "1" for PRIORITY_HIGHEST, down to "7" for PRIORITY_LOWEST.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control5() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "0";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PRIORITY_NOT_SET"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control6() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PRIORITY_HIGHEST"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control7() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "2";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PRIORITY_VERY_HIGH"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control8() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "3";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PRIORITY_HIGH"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control9() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "4";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PRIORITY_MIDDLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control10() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "5";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PRIORITY_LOW"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control11() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "6";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PRIORITY_VERY_LOW"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control12() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "7";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PRIORITY_LOWEST"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the eight items in call order, so each item's position equals its numeric value;
        /// for example, position 3 holds value "3", PRIORITY_HIGH. Page_Load selects by
        /// Favorite.Index.ToString(). An index outside 0 to 7 has no matching item, and ListControl
        /// rejects such a SelectedValue with an ArgumentOutOfRangeException.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(global::System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            global::System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control5();
            @__ctrl.Add(@__ctrl1);
            global::System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control6();
            @__ctrl.Add(@__ctrl2);
            global::System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control7();
            @__ctrl.Add(@__ctrl3);
            global::System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.@__BuildControl__control8();
            @__ctrl.Add(@__ctrl4);
            global::System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.@__BuildControl__control9();
            @__ctrl.Add(@__ctrl5);
            global::System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.@__BuildControl__control10();
            @__ctrl.Add(@__ctrl6);
            global::System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.@__BuildControl__control11();
            @__ctrl.Add(@__ctrl7);
            global::System.Web.UI.WebControls.ListItem @__ctrl8;
            @__ctrl8 = this.@__BuildControl__control12();
            @__ctrl.Add(@__ctrl8);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.DropDownList @__BuildControlPriorityDropdown() {
            global::System.Web.UI.WebControls.DropDownList @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.DropDownList();
            }
            this.PriorityDropdown = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PriorityDropdown";
            // Width is set as a raw style attribute of 175px instead of through the Width
            // property.
            @__ctrl.Attributes["style"] = "width: 175px";
            // Items are added while the dropdown is being built, so the list is complete before
            // Page_Load sets SelectedValue on it.
            this.@__BuildControl__control4(@__ctrl.Items);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel @__BuildControlPrioPanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.PrioPanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PrioPanel";
            // A Panel renders as a div, and CssClass becomes that div's class attribute.
            @__ctrl.CssClass = "align-left inline-center";
            // Children are appended through IParserAccessor in markup order. The literal strings
            // open and close the two wrapper divs, one around the caption and one around the
            // dropdown.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n            <div class=\"mr-3\">\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            <div class=\"\">\r\n                "));
            global::System.Web.UI.WebControls.DropDownList @__ctrl2;
            @__ctrl2 = this.@__BuildControlPriorityDropdown();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlExtraConfigPanel() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // A plain div created directly from its tag name; the activator is not consulted for
            // this HtmlGenericControl.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.ExtraConfigPanel = @__ctrl;
            @__ctrl.ID = "ExtraConfigPanel";
            @__ctrl.Attributes["class"] = "initial-hidden configPart";
            // Hidden from the start. Page_Load overwrites this style: empty when Favorite.IsAdded
            // is true, and display:none !important otherwise.
            @__ctrl.Attributes["style"] = "display: none !important";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The DISPLAYNAME label and DescTextBox sit inside a div with inline display: none.
            // They stay hidden even when ExtraConfigPanel itself is shown, unless client code
            // changes that inner div.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        <div class=\"clearsmallSpace\"></div>\r\n\r\n        <div class=\"align-left mr-5\" style=\"display: none\">\r\n            <div class=\"mr-3\">\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2;
            @__ctrl2 = this.@__BuildControlDescTextBox();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n        "));
            global::System.Web.UI.WebControls.Panel @__ctrl3;
            @__ctrl3 = this.@__BuildControlPrioPanel();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Orange suggestion text inside RecommendedPanel. It appears or disappears with that
        /// panel, whose visibility Page_Load ties to Recommend.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control13() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Attributes["style"] = "color: orange";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DASHBOARD_CONFIG_MSG_SUGGESTION_ADD"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlRecommendedPanel() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            // Always part of the tree. Page_Load sets Visible from Recommend, and a control with
            // Visible false renders nothing, including its children.
            this.RecommendedPanel = @__ctrl;
            @__ctrl.ID = "RecommendedPanel";
            @__ctrl.Attributes["CssClass"] = "recDiv align-left ml-3";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The star div and the following label both get the orange colour through inline
            // styles.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div class=\"tmi-star\" style=\"color: orange\"></div>\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Root build step. It appends to this control, in order: the opening configEntry markup,
        /// the two hidden fields each in its own div, the toggle button and ItemLabel in one nowrap
        /// inline-flex row, ExtraConfigPanel, RecommendedPanel, and the closing markup.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_dashboard_dashboardconfigitem_ascx @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n<div class=\"w-100 pb-3 mt-3 b-bot-1-grayWeak configEntry\">\r\n\r\n    <div class=\"hiddenPriority\">\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl1;
            @__ctrl1 = this.@__BuildControlSelectedPriority();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div class=\"hiddenDescription\">\r\n        "));
            global::System.Web.UI.WebControls.HiddenField @__ctrl2;
            @__ctrl2 = this.@__BuildControlHiddenFieldDescription();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n\r\n    <div style=\"white-space: nowrap; display: inline-flex;\">\r\n\r\n\r\n        <div class=\"align-left mr-3\" style=\"width: 40px\">\r\n            "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl3;
            @__ctrl3 = this.@__BuildControlToogleItem();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n        <div class=\"align-left pt-3\" style=\"min-width: 200px\">\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl4;
            @__ctrl4 = this.@__BuildControlItemLabel();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n\r\n\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5;
            @__ctrl5 = this.@__BuildControlExtraConfigPanel();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl6;
            @__ctrl6 = this.@__BuildControlRecommendedPanel();
            @__parser.AddParsedSubObject(@__ctrl6);
            // Closes the outer configEntry div opened by the first literal.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n</div>"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // Base initialization runs first and the tree is built next. All nine inherited
            // control fields are therefore assigned before Load, when Page_Load uses them.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
        }
    }
}

#pragma warning restore 1591
