/*
 * Builds a date-and-time entry control: a caption label and text box for the date, then a caption
 * label and two single-row list boxes for hour and minute, laid out in two floated div blocks.
 * FrameworkInitialize runs the base setup, hands over a string resource that the first constructed
 * instance reads and every instance then shares, and then builds the child tree in markup order.
 * Each builder method takes its control from the activator service provider when one is set, or
 * constructs it otherwise, then applies the page skin and sets its properties. The text box and
 * list boxes are also assigned to members inherited from UserControls_DateTimeControl, so code in
 * that class works on these same instances.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    ///usercontrols_config_datetimecontrol_ascx 的类
    ///</summary>
    /// <remarks>
    /// 此类是由 ASP.NET WebForms 框架自动生成的。
    ///</remarks>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    public class usercontrols_config_datetimecontrol_ascx : global::UserControls_DateTimeControl {
        
        /// <summary>
        /// Static, so it is shared by every instance: only the first construction reads the string
        /// resource, and later instances reuse it.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the object read in the constructor, which FrameworkInitialize passes to
        /// SetStringResourcePointer.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        ///usercontrols_config_datetimecontrol_ascx 的构造函数
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_config_datetimecontrol_ascx() {
            // Records the application-relative path of the markup file that this control renders.
            this.AppRelativeVirtualPath = "~/UserControls/Config/DateTimeControl.ascx";
            // Skipped by every construction after the first, because the flag is set once the
            // resource has been stored.
            if ((global::ASP.usercontrols_config_datetimecontrol_ascx.@__initialized == false)) {
                global::ASP.usercontrols_config_datetimecontrol_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_config_datetimecontrol_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Builds the date caption label. Its text is looked up in the global resource class
        /// "Resource" under the key "DATE" each time the tree is built, and is converted to a
        /// string with the current culture.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control2() {
            global::System.Web.UI.WebControls.Label @__ctrl;
global::System.IServiceProvider isProvider;
// When an activator provider is registered, the label instance comes from it. When the provider is
// null, the label is created directly.
isProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
if (isProvider != null)
{
 @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
}
else
{
 @__ctrl = new global::System.Web.UI.WebControls.Label();
}
            // The skin is applied before the explicit properties below, so values set in code
            // override the skin's values.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DATE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the date text box. It is stored in the inherited member before any property is
        /// set, so that member and the tree hold the same instance.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDate() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
global::System.IServiceProvider isProvider;
isProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
if (isProvider != null)
{
 @__ctrl = (global::System.Web.UI.WebControls.TextBox)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox));
}
else
{
 @__ctrl = new global::System.Web.UI.WebControls.TextBox();
}
            this.TextBoxDate = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // This fixed ID names the control within the user control's naming container, which
            // lets its posted value map back to it.
            @__ctrl.ID = "TextBoxDate";
            // Sets a fixed width of 82 pixels.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(82, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the time caption label from the "TIME" key, in the same way as the date label.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control3() {
            global::System.Web.UI.WebControls.Label @__ctrl;
global::System.IServiceProvider isProvider;
isProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
if (isProvider != null)
{
 @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
}
else
{
 @__ctrl = new global::System.Web.UI.WebControls.Label();
}
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "TIME"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the hour selector and exposes it through the inherited ListBoxHour member.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxHour() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
global::System.IServiceProvider isProvider;
isProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
if (isProvider != null)
{
 @__ctrl = (global::System.Web.UI.WebControls.ListBox)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
}
else
{
 @__ctrl = new global::System.Web.UI.WebControls.ListBox();
}
            this.ListBoxHour = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxHour";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(45, global::System.Web.UI.WebControls.UnitType.Pixel);
            // With one visible row, the list box renders as a single-line select box, which keeps
            // it compact next to the minute box.
            @__ctrl.Rows = 1;
            // Single selection means only one hour value can be chosen.
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the minute selector with the same width, row count and selection mode as the hour
        /// selector, and exposes it through the inherited ListBoxMinute member.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxMinute() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
global::System.IServiceProvider isProvider;
isProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
if (isProvider != null)
{
 @__ctrl = (global::System.Web.UI.WebControls.ListBox)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
}
else
{
 @__ctrl = new global::System.Web.UI.WebControls.ListBox();
}
            this.ListBoxMinute = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMinute";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(45, global::System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            return @__ctrl;
        }
        
        /// <summary>
        ///BuildControlTree 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.usercontrols_config_datetimecontrol_ascx @__ctrl) {
            // Each child is added through the parser accessor in sequence, so the order of the
            // calls below is the order in which the children render.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 1 "E:\GitHub\IGotoMpH\IGotoMpH\UserControls\Config\DateTimeControl.ascx"
            // Opens the outer div and the left floated div that holds the date label and text box.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<div>\r\n    <div style=\"float:left\">\r\n        "));
            
            #line default
            #line hidden
            
            #line 6 "E:\GitHub\IGotoMpH\IGotoMpH\UserControls\Config\DateTimeControl.ascx"
            // The label is built first and added next, which places it before the text box in the
            // output.
            global::System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControl__control2();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line 7 "E:\GitHub\IGotoMpH\IGotoMpH\UserControls\Config\DateTimeControl.ascx"
            // Two spaces separate the date label from the date text box.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("  "));
            
            #line default
            #line hidden
            
            #line 7 "E:\GitHub\IGotoMpH\IGotoMpH\UserControls\Config\DateTimeControl.ascx"
            global::System.Web.UI.WebControls.TextBox @__ctrl3 = this.@__BuildControlTextBoxDate();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line 7 "E:\GitHub\IGotoMpH\IGotoMpH\UserControls\Config\DateTimeControl.ascx"
            // Closes the date block and opens the time block, which floats left with 5 pixels of
            // left padding.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div style=\"padding-left:5px;float:left\">\r\n        "));
            
            #line default
            #line hidden
            
            #line 10 "E:\GitHub\IGotoMpH\IGotoMpH\UserControls\Config\DateTimeControl.ascx"
            global::System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControl__control3();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl4);
            
            #line 10 "E:\GitHub\IGotoMpH\IGotoMpH\UserControls\Config\DateTimeControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n        "));
            
            #line default
            #line hidden
            
            #line 11 "E:\GitHub\IGotoMpH\IGotoMpH\UserControls\Config\DateTimeControl.ascx"
            global::System.Web.UI.WebControls.ListBox @__ctrl5 = this.@__BuildControlListBoxHour();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl5);
            
            #line 11 "E:\GitHub\IGotoMpH\IGotoMpH\UserControls\Config\DateTimeControl.ascx"
            // Puts a colon between the hour and minute selectors.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        :\r\n        "));
            
            #line default
            #line hidden
            
            #line 13 "E:\GitHub\IGotoMpH\IGotoMpH\UserControls\Config\DateTimeControl.ascx"
            global::System.Web.UI.WebControls.ListBox @__ctrl6 = this.@__BuildControlListBoxMinute();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl6);
            
            #line 13 "E:\GitHub\IGotoMpH\IGotoMpH\UserControls\Config\DateTimeControl.ascx"
            // Closes the time block and the outer div, balancing the two tags opened earlier.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n</div>\r\n"));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        ///FrameworkInitialize 方法。
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // Base initialization runs first, then the shared resource is attached, and only after
            // that is the child tree built.
            base.FrameworkInitialize();
            // Passes the shared resource object read in the constructor, with an offset of 0.
            this.SetStringResourcePointer(global::ASP.usercontrols_config_datetimecontrol_ascx.@__stringResource, 0);
            // Builds the children into this control itself, so they and the inherited members
            // exist before the Init and Load stages run.
            this.@__BuildControlTree(this);
        }
    }
}

#pragma warning restore 1591
