/*
 * Builds the full control tree of a user control. The tree is a bordered panel holding a
 * horizontal four-item menu, a MultiView of four views and a Cancel button, all wrapped in a
 * "menuPopup" div. FrameworkInitialize calls __BuildControlTree, which calls the builder methods
 * depth-first. Each builder creates one control, stores it in an inherited field when it carries
 * an ID, sets its properties and adds its children in markup order through
 * IParserAccessor.AddParsedSubObject, with LiteralControl text between them. Menu clicks go to
 * Menu1_MenuItemClick and Cancel clicks to Cancel_OnClick, both from the base class.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Compilation;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// Derives from UserControls_FunctionWizard_ReturnMenuPicker, which declares the fields
    /// assigned below (ReturnMenuPicker, MultiView1, Simple, Cancel and the rest) and the two event
    /// handlers. This class only constructs and wires the controls, so any behaviour on click lives
    /// in the base class.
    /// </summary>
    public class usercontrols_functionwizard_returnmenupicker_ascx : global::UserControls_FunctionWizard_ReturnMenuPicker {
        
        /// <summary>
        /// Static, so one value is shared by every instance of this control in the application
        /// domain. It starts false and becomes true the first time the constructor runs.
        /// </summary>
        private static bool @__initialized;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_functionwizard_returnmenupicker_ascx() {
            // Records where the control's markup sits relative to the application root. The
            // control is tied to that location whichever page hosts it.
            this.AppRelativeVirtualPath = "~/UserControls/FunctionWizard/ReturnMenuPicker.ascx";
            // Only the first construction finds the flag false and sets it. Every later
            // construction sees true and skips the block.
            if ((global::ASP.usercontrols_functionwizard_returnmenupicker_ascx.@__initialized == false)) {
                global::ASP.usercontrols_functionwizard_returnmenupicker_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Builds the first menu item. Its Value is the string "0", and its caption comes from the
        /// global resource entry ASSISTANT_CATEGORY_SIMPLE_QUERY.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.MenuItem @__BuildControl__control4() {
            System.Web.UI.WebControls.MenuItem @__ctrl;
            
            @__ctrl = new System.Web.UI.WebControls.MenuItem();
            
            @__ctrl.Value = "0";
            
            // GetGlobalResourceObject looks the key up in the "Resource" global resource class for
            // the current UI culture. Convert.ToString with a format provider returns an empty
            // string when given null, so a null lookup result gives an empty caption rather than a
            // null Text.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ASSISTANT_CATEGORY_SIMPLE_QUERY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the second menu item with Value "1" and the ASSISTANT_CATEGORY_ADVANCED_QUERY
        /// caption, using the same resource lookup as the first item.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.MenuItem @__BuildControl__control5() {
            System.Web.UI.WebControls.MenuItem @__ctrl;
            
            @__ctrl = new System.Web.UI.WebControls.MenuItem();
            
            @__ctrl.Value = "1";
            
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ASSISTANT_CATEGORY_ADVANCED_QUERY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the third menu item with Value "2" and the
        /// ASSISTANT_CATEGORY_COMPARE_AND_CALCULATE caption.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.MenuItem @__BuildControl__control6() {
            System.Web.UI.WebControls.MenuItem @__ctrl;
            
            @__ctrl = new System.Web.UI.WebControls.MenuItem();
            
            @__ctrl.Value = "2";
            
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ASSISTANT_CATEGORY_COMPARE_AND_CALCULATE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the fourth menu item with Value "3" and the ASSISTANT_CATEGORY_TEXTS_AND_NUMBERS
        /// caption.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.MenuItem @__BuildControl__control7() {
            System.Web.UI.WebControls.MenuItem @__ctrl;
            
            @__ctrl = new System.Web.UI.WebControls.MenuItem();
            
            @__ctrl.Value = "3";
            
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ASSISTANT_CATEGORY_TEXTS_AND_NUMBERS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the menu's item collection passed in by __BuildControlReturnMenuPicker. Items are
        /// added in order "0", "1", "2", "3", and a horizontal menu shows them left to right in
        /// that order. Their values match the index positions of the four views that
        /// __BuildControlMultiView1 adds: Simple 0, Advanced 1, Math 2, Text 3. Reordering the
        /// calls here changes that pairing.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.WebControls.MenuItemCollection @__ctrl) {
            System.Web.UI.WebControls.MenuItem @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control4();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.MenuItem @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control5();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.WebControls.MenuItem @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control6();
            @__ctrl.Add(@__ctrl3);
            System.Web.UI.WebControls.MenuItem @__ctrl4;
            @__ctrl4 = this.@__BuildControl__control7();
            @__ctrl.Add(@__ctrl4);
        }
        
        /// <summary>
        /// Builds the Menu stored in the ReturnMenuPicker field. It sets layout and style first,
        /// then fills the items, then attaches the click handler, so the handler is registered only
        /// once the menu is fully set up.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Menu @__BuildControlReturnMenuPicker() {
            System.Web.UI.WebControls.Menu @__ctrl = default(global::System.Web.UI.WebControls.Menu);
            // When WebObjectActivatorStandIn.WebObjectActivator is non-null, the control instance
            // comes from its GetService and is cast to the requested type. Otherwise it is
            // constructed directly. Every builder below that creates a control repeats this
            // choice.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Menu)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Menu))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Menu();
            }
            // Assigned before any property is set, so the inherited field points at the same
            // instance that ends up in the tree.
            this.ReturnMenuPicker = @__ctrl;
            // The page's stylesheet theme is applied before the explicit properties below. Any
            // value set afterwards overrides what the skin supplied for the same property.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "ReturnMenuPicker";
            
            @__ctrl.CssClass = "menuTabText";
            
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("0px");
            
            @__ctrl.Height = System.Web.UI.WebControls.Unit.Parse("45px");
            
            @__ctrl.Orientation = System.Web.UI.WebControls.Orientation.Horizontal;
            
            // The "~/" prefix makes this image path relative to the application root rather than
            // to the page that hosts the control.
            @__ctrl.StaticTopSeparatorImageUrl = "~/Theme/Symbols/Assistant/empty.png";
            
            // Turns off the default pop-out arrow image for static items. None of the four items
            // added below has child items.
            @__ctrl.StaticEnableDefaultPopOutImage = false;
            
            // Passes the menu's own Items collection, so the four MenuItem objects become the
            // menu's top-level entries.
            this.@__BuildControl__control3(@__ctrl.Items);
            
            // Menu1_MenuItemClick is inherited and runs on a postback caused by clicking an item.
            // The clicked item's Value ("0" to "3") is available through the event arguments.
            @__ctrl.MenuItemClick += new System.Web.UI.WebControls.MenuEventHandler(this.Menu1_MenuItemClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the empty placeholder inside the Simple view and exposes it through the
        /// PlaceHolderForSimple field. It gets no children in this tree, so anything shown inside
        /// it must be added at run time through that field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderForSimple() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl = default(global::System.Web.UI.WebControls.PlaceHolder);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderForSimple = @__ctrl;
            
            @__ctrl.ID = "PlaceHolderForSimple";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an inner panel with no ID and no field, so code can reach it only through the
        /// control tree. It wraps PlaceHolderForSimple in a 20-pixel side margin and sets justified
        /// alignment.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControl__control8() {
            System.Web.UI.WebControls.Panel @__ctrl = default(global::System.Web.UI.WebControls.Panel);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Justify;
            
            // Written as a raw attribute, so this style text is emitted as given alongside
            // whatever the Panel renders for HorizontalAlign.
            @__ctrl.Attributes["style"] = "display: inline-block; margin-left: 20px; margin-right: 20px;";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Literal whitespace before and after the placeholder keeps the rendered markup as it
            // was laid out. It does not affect layout.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            @__ctrl1 = this.@__BuildControlPlaceHolderForSimple();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "Simples" panel with the menuTabView CSS class. It holds a line break
        /// followed by the inner margin panel, and its reference is stored in the Simples field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlSimples() {
            System.Web.UI.WebControls.Panel @__ctrl = default(global::System.Web.UI.WebControls.Panel);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.Simples = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "Simples";
            
            @__ctrl.CssClass = "menuTabView";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The <br/> is emitted as part of a literal, so it sits above the inner panel in the
            // output.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <br/>\r\n                    "));
            System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Simple view, index 0 in MultiView1. It wraps the Simples panel in a one-row,
        /// full-width table whose cell uses the TabArea class.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.View @__BuildControlSimple() {
            System.Web.UI.WebControls.View @__ctrl = default(global::System.Web.UI.WebControls.View);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.View)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.View))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.View();
            }
            this.Simple = @__ctrl;
            
            @__ctrl.ID = "Simple";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Opens the table, row and cell as literal text. The closing tags come in the literal
            // added after the panel, so both literals must stay paired around it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <table width=\"100%\">\r\n        <tr valign=\"top\">\r\n            <td class=\"TabArea\" style=\"width: 100%\">\r\n\r\n                "));
            System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControlSimples();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            </td>\r\n        </tr>\r\n    </table>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the empty placeholder for the Advanced view and exposes it through the
        /// PlaceHolderForAdvanced field. Like the Simple one, it has no children here.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderForAdvanced() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl = default(global::System.Web.UI.WebControls.PlaceHolder);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderForAdvanced = @__ctrl;
            
            @__ctrl.ID = "PlaceHolderForAdvanced";
            return @__ctrl;
        }
        
        /// <summary>
        /// Same shape as the Simple view's inner panel: justified, inline-block with 20-pixel side
        /// margins, wrapping only PlaceHolderForAdvanced.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControl__control9() {
            System.Web.UI.WebControls.Panel @__ctrl = default(global::System.Web.UI.WebControls.Panel);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Justify;
            
            @__ctrl.Attributes["style"] = "display: inline-block; margin-left: 20px; margin-right: 20px;";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            @__ctrl1 = this.@__BuildControlPlaceHolderForAdvanced();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "Advanceds" panel with the menuTabView class, a line break and the inner
        /// margin panel, and stores it in the Advanceds field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlAdvanceds() {
            System.Web.UI.WebControls.Panel @__ctrl = default(global::System.Web.UI.WebControls.Panel);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.Advanceds = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "Advanceds";
            
            @__ctrl.CssClass = "menuTabView";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <br/>\r\n                    "));
            System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control9();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Advanced view, index 1 in MultiView1. It has the same table wrapper as
        /// Simple, with one fewer blank line in the closing literal.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.View @__BuildControlAdvanced() {
            System.Web.UI.WebControls.View @__ctrl = default(global::System.Web.UI.WebControls.View);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.View)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.View))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.View();
            }
            this.Advanced = @__ctrl;
            
            @__ctrl.ID = "Advanced";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <table width=\"100%\">\r\n        <tr valign=\"top\">\r\n            <td class=\"TabArea\" style=\"width: 100%\">\r\n\r\n                "));
            System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControlAdvanceds();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </td>\r\n        </tr>\r\n    </table>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the empty placeholder for the Math view and exposes it through the
        /// PlaceHolderForMath field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderForMath() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl = default(global::System.Web.UI.WebControls.PlaceHolder);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderForMath = @__ctrl;
            
            @__ctrl.ID = "PlaceHolderForMath";
            return @__ctrl;
        }
        
        /// <summary>
        /// Inner margin panel for the Math view, wrapping only PlaceHolderForMath. Its styling
        /// matches the other three inner panels.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControl__control10() {
            System.Web.UI.WebControls.Panel @__ctrl = default(global::System.Web.UI.WebControls.Panel);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Justify;
            
            @__ctrl.Attributes["style"] = "display: inline-block; margin-left: 20px; margin-right: 20px;";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            @__ctrl1 = this.@__BuildControlPlaceHolderForMath();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "Maths" panel with the menuTabView class around the Math inner panel, and
        /// stores it in the Maths field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlMaths() {
            System.Web.UI.WebControls.Panel @__ctrl = default(global::System.Web.UI.WebControls.Panel);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.Maths = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "Maths";
            
            @__ctrl.CssClass = "menuTabView";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <br/>\r\n                    "));
            System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control10();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Math view, index 2 in MultiView1, using the same table-cell wrapper as the
        /// other views.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.View @__BuildControlMath() {
            System.Web.UI.WebControls.View @__ctrl = default(global::System.Web.UI.WebControls.View);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.View)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.View))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.View();
            }
            this.Math = @__ctrl;
            
            @__ctrl.ID = "Math";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <table width=\"100%\">\r\n        <tr valign=\"top\">\r\n            <td class=\"TabArea\" style=\"width: 100%\">\r\n\r\n                "));
            System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControlMaths();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </td>\r\n        </tr>\r\n    </table>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the empty placeholder for the Text view and exposes it through the
        /// PlaceHolderForText field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderForText() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl = default(global::System.Web.UI.WebControls.PlaceHolder);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderForText = @__ctrl;
            
            @__ctrl.ID = "PlaceHolderForText";
            return @__ctrl;
        }
        
        /// <summary>
        /// Inner margin panel for the Text view, wrapping only PlaceHolderForText.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControl__control11() {
            System.Web.UI.WebControls.Panel @__ctrl = default(global::System.Web.UI.WebControls.Panel);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Justify;
            
            @__ctrl.Attributes["style"] = "display: inline-block; margin-left: 20px; margin-right: 20px;";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            @__ctrl1 = this.@__BuildControlPlaceHolderForText();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "Texts" panel with the menuTabView class around the Text inner panel, and
        /// stores it in the Texts field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlTexts() {
            System.Web.UI.WebControls.Panel @__ctrl = default(global::System.Web.UI.WebControls.Panel);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.Texts = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            @__ctrl.ID = "Texts";
            
            @__ctrl.CssClass = "menuTabView";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <br/>\r\n                    "));
            System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control11();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Text view, index 3 in MultiView1. The inherited field it fills is named Text,
        /// so inside the base class that name refers to this View.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.View @__BuildControlText() {
            System.Web.UI.WebControls.View @__ctrl = default(global::System.Web.UI.WebControls.View);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.View)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.View))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.View();
            }
            // Stores the View in the inherited Text field. From then on, code in the class reads
            // Text as this View.
            this.Text = @__ctrl;
            
            @__ctrl.ID = "Text";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <table width=\"100%\">\r\n        <tr valign=\"top\">\r\n            <td class=\"TabArea\" style=\"width: 100%\">\r\n\r\n                "));
            System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControlTexts();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </td>\r\n        </tr>\r\n    </table>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds MultiView1 and adds its four views in a fixed order, which defines their indexes:
        /// Simple 0, Advanced 1, Math 2, Text 3. Only one view renders at a time.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.MultiView @__BuildControlMultiView1() {
            System.Web.UI.WebControls.MultiView @__ctrl = default(global::System.Web.UI.WebControls.MultiView);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.MultiView)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.MultiView))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.MultiView();
            }
            this.MultiView1 = @__ctrl;
            
            @__ctrl.ID = "MultiView1";
            
            // Set before any view is added. ASP.NET's MultiView holds the index until views exist
            // and then selects the view at that position, here Simple, so the Simple view shows
            // until something changes ActiveViewIndex.
            @__ctrl.ActiveViewIndex = 0;
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // MultiView accepts only View children through AddParsedSubObject. Literal whitespace
            // like this is discarded rather than added, so it never renders between views.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.View @__ctrl1;
            @__ctrl1 = this.@__BuildControlSimple();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.View @__ctrl2;
            @__ctrl2 = this.@__BuildControlAdvanced();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.View @__ctrl3;
            @__ctrl3 = this.@__BuildControlMath();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.WebControls.View @__ctrl4;
            @__ctrl4 = this.@__BuildControlText();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the nested button user control, stores it in the Cancel field and wires its Click
        /// event to the inherited Cancel_OnClick.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlCancel() {
            usercontrols_button_ascx @__ctrl = default(global::ASP.usercontrols_button_ascx);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.Cancel = @__ctrl;
            // Initializes the nested user control against this control's page before its
            // properties are set. That way it has built its own children before Color, Width,
            // Height and Text are assigned.
            @__ctrl.InitializeAsUserControl(this.Page);
            
            @__ctrl.ID = "Cancel";
            
            // Color, Width and Height are properties of usercontrols_button_ascx, not WebControl
            // style properties. Width and Height are given as plain integers here, 105 by 30.
            @__ctrl.Color = "Red";
            
            @__ctrl.Width = 105;
            
            @__ctrl.Height = 30;
            
            // The caption comes from the BUTTON_CANCEL entry of the "Resource" global resources. A
            // null result gives an empty string, as with the menu captions.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_CANCEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            @__ctrl.Click += new System.EventHandler(this.Cancel_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the outer panel that contains the whole picker: the menu, MultiView1 and a
        /// right-aligned div holding the Cancel button, added in that order so they render top to
        /// bottom. It is full width with a two-pixel border and white text.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControl__control2() {
            System.Web.UI.WebControls.Panel @__ctrl = default(global::System.Web.UI.WebControls.Panel);
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            // The colors are set as explicit RGB components. Because this runs after
            // ApplyStyleSheetSkin, these values win over any skin colors for this panel.
            @__ctrl.BackColor = global::System.Drawing.Color.FromArgb(((int)(0)), ((int)(34)), ((int)(51)));
            
            @__ctrl.BorderWidth = System.Web.UI.WebControls.Unit.Parse("2px");
            
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("100%");
            
            @__ctrl.ForeColor = global::System.Drawing.Color.White;
            
            @__ctrl.BorderColor = global::System.Drawing.Color.FromArgb(((int)(42)), ((int)(42)), ((int)(42)));
            
            // Turns off view state for this panel. ASP.NET applies that to its descendants, so the
            // menu, views and button inside do not keep view-state data across postbacks. State
            // those controls keep in control state is not affected.
            @__ctrl.EnableViewState = false;
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            System.Web.UI.WebControls.Menu @__ctrl1;
            @__ctrl1 = this.@__BuildControlReturnMenuPicker();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
            System.Web.UI.WebControls.MultiView @__ctrl2;
            @__ctrl2 = this.@__BuildControlMultiView1();
            @__parser.AddParsedSubObject(@__ctrl2);
            // The div opened here closes in the literal after the Cancel button. Together they
            // place the button at the right edge with 10-pixel margins.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n<div style=\"text-align: right; margin-right: 10px; margin-bottom: 10px;\">\r\n    "));
            usercontrols_button_ascx @__ctrl3;
            @__ctrl3 = this.@__BuildControlCancel();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n</div>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the root of the tree on the user control itself. It opens a "menuPopup" div, adds
        /// the outer panel from __BuildControl__control2, and closes the div, so every other
        /// control in this class sits inside that div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(usercontrols_functionwizard_returnmenupicker_ascx @__ctrl) {
            // View state stays on for the user control itself. The outer panel then turns it off
            // for everything below it.
            @__ctrl.EnableViewState = true;
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n<div class=\"menuPopup\">\r\n"));
            System.Web.UI.WebControls.Panel @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n</div>"));
        }
        
        /// <summary>
        /// Calls base initialization first, then builds the tree once for this instance. Until this
        /// method runs, inherited fields such as ReturnMenuPicker, MultiView1 and Cancel are not
        /// assigned, so code in the base class can only rely on them after framework
        /// initialization.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
        }
    }
}
#pragma warning restore 1591
