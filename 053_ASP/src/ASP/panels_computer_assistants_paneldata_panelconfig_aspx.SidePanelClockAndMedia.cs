/*
 * Builds, in code, the server control tree for four hidden rows of a configuration table: a
 * side-panel size row, a touch-panel row, a clock row with date and time format lists, and a media
 * entries row, plus the bold heading cell for a background row. Each row builder gets the row from
 * WebObjectActivator.GetService when that activator is set, or with new otherwise. It then stores
 * the row in a page field, sets its ID and an inline display:none style, and passes its Cells
 * collection to a helper that adds a heading cell and then a content cell. Each cell is filled by
 * handing literal HTML text and child controls, in markup order, to
 * IParserAccessor.AddParsedSubObject. Every label and list item takes its text from the global
 * resource class "Resource" under the current UI culture, and each named input is kept in a page
 * field so page code can read and set it.
 */
namespace ASP {
    using System;
    
    
    public partial class panels_computer_assistants_paneldata_panelconfig_aspx : global::Panels_Computer_Assistants_PanelData_PanelConfig, System.Web.IHttpHandler {
        
        /// <summary>
        /// Builds the content cell of the side-panel row. The cell holds a list box, two line
        /// breaks, and then two pairs, each a caption label and a text box, for the minimum and
        /// maximum size. Each text box is followed by a smaller "px" span. The five child controls
        /// come from their own builder methods, called in the same order as they render.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control44() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            // The cell is created directly with new and the tag name "td", without the
            // WebObjectActivator check the web controls use, so it is never supplied by that
            // service.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            // Children go through IParserAccessor so that literal text and controls become child
            // controls in exactly the order these calls are made. Moving a call moves that piece
            // of rendered HTML, for example putting a "px" span before its text box.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Literal text such as line breaks and indentation is kept as LiteralControl children
            // so that the rendered markup keeps the spacing of the page source.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.__BuildControlListBoxSidePanel();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("<br/><br/>\r\n        "));
            System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.__BuildControl__control45();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" "));
            System.Web.UI.WebControls.TextBox @__ctrl3;
            @__ctrl3 = this.__BuildControlTextBoxSidePanelMinSize();
            @__parser.AddParsedSubObject(@__ctrl3);
            // The "px" unit is plain literal markup and not a control, so server code cannot hide
            // or change it separately from the cell.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" <span style=\"font-size:smaller\">px</span>\r\n        "));
            System.Web.UI.WebControls.Label @__ctrl4;
            @__ctrl4 = this.__BuildControl__control46();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" "));
            System.Web.UI.WebControls.TextBox @__ctrl5;
            @__ctrl5 = this.__BuildControlTextBoxSidePanelMaxSize();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" <span style=\"font-size:smaller\">px</span>\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the side-panel row's Cells collection with two cells. The heading cell from
        /// __BuildControl__control42 is added first and the content cell from
        /// __BuildControl__control44 second, so the add order decides which column each one lands
        /// in.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control41(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            @__ctrl1 = this.__BuildControl__control42();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = this.__BuildControl__control44();
            @__ctrl.Add(@__ctrl2);
        }
        
        /// <summary>
        /// Creates the side-panel row, keeps it in the tr_sidepanel field and fills its two cells.
        /// The same steps are repeated for the touch, clock and media rows further down.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableRow __BuildControltr_sidepanel() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            // When WebObjectActivator is non-null, the row is requested from it by type and cast
            // to HtmlTableRow. The service therefore has to return that type, or the cast fails
            // before the ID is set.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTableRow))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            }
            // The row goes into the tr_sidepanel field before its cells are built. Page code can
            // then reach it through the field as well as by the ID set next.
            this.tr_sidepanel = @__ctrl;
            // After the ID, the inline style display:none is written as a raw attribute through
            // IAttributeAccessor. The row therefore renders hidden until something changes that
            // style.
            @__ctrl.ID = "tr_sidepanel";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            // Cells are added only after the ID and style are set. The row object already exists
            // at that point, so the order does not affect the children.
            this.__BuildControl__control41(@__ctrl.Cells);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the heading label of the touch-panel row. Its text is looked up under the
        /// resource key CONFIG_PANEL_TOUCH.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control49() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // The style-sheet skin is applied before Text is assigned, so a value set here takes
            // precedence over one coming from the page's style-sheet theme.
            @__ctrl.ApplyStyleSheetSkin(this);
            // If the resource lookup yields null, Convert.ToString returns an empty string, so the
            // label renders empty instead of failing. The current culture is passed as the format
            // provider.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_TOUCH"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the touch row's heading cell. The label from __BuildControl__control49 sits
        /// between literal &lt;b&gt; and &lt;/b&gt; tags, so the heading renders bold.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control48() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The opening <b> and the closing </b> are split across two literals around the label.
            // Both literals must stay in place or the bold tag is left unbalanced.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControl__control49();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the touch-panel check box, stores it in CheckBoxIsSimpleTouchpanel and gives it a
        /// fixed ID and a caption from the resources. No Checked value is set here, so it starts
        /// unchecked unless other page code or posted data changes it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxIsSimpleTouchpanel() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.CheckBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.CheckBox();
            }
            // The field is assigned before the ID and Text, so the field and the control tree
            // refer to the same instance from this point on.
            this.CheckBoxIsSimpleTouchpanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxIsSimpleTouchpanel";
            // A CheckBox renders its Text as the caption next to the box, here taken from
            // CONFIG_PANEL_TOUCH_IS_TOUCH_PANEL.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_TOUCH_IS_TOUCH_PANEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the description label shown under the touch check box, with its text from
        /// CONFIG_PANEL_TOUCH_DESC.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control51() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_TOUCH_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the touch row's content cell. The check box comes first, followed by a div with
        /// smaller font and 20px top padding that wraps the description label.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control50() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.CheckBox @__ctrl1;
            @__ctrl1 = this.__BuildControlCheckBoxIsSimpleTouchpanel();
            @__parser.AddParsedSubObject(@__ctrl1);
            // The div is opened in this literal and closed in the one after the label. The
            // description label therefore sits inside the smaller, padded block.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div style=\"font-size:smaller;padding-top:20px\">\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.__BuildControl__control51();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        </div>\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the touch row's two cells, heading first from __BuildControl__control48 and content
        /// second from __BuildControl__control50.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control47(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            @__ctrl1 = this.__BuildControl__control48();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = this.__BuildControl__control50();
            @__ctrl.Add(@__ctrl2);
        }
        
        /// <summary>
        /// Creates the touch-panel row, stores it in tr_touchpanel, gives it the ID "tr_touchpanel"
        /// and hides it with display:none.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableRow __BuildControltr_touchpanel() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            // Same activator rule as the other rows: the service result is used when
            // WebObjectActivator is set, and new HtmlTableRow() is used otherwise.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTableRow))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            }
            this.tr_touchpanel = @__ctrl;
            @__ctrl.ID = "tr_touchpanel";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            // The row's cells come from __BuildControl__control47, which adds heading and content
            // in that order.
            this.__BuildControl__control47(@__ctrl.Cells);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the clock row's heading label with the text from CONFIG_PANEL_CLOCK.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control54() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_CLOCK"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the clock row's bold heading cell around the label from
        /// __BuildControl__control54.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control53() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControl__control54();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the caption label for the date format list, with its text from the resource key
        /// DATE.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control56() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DATE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first date format item. Its Value is the empty string, so selecting it posts
        /// back, and SelectedValue returns, an empty string rather than a format pattern.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control58() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            // This empty Value is the one item in the date list without a pattern, which lets code
            // that reads the selection tell it apart from the six format entries.
            @__ctrl.Value = "";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_DATE_CHOICE_NO_DATE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a date format item whose Value is the pattern string shown. The list only offers
        /// and posts back this string; nothing here parses or checks it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control59() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            // The Value string is stored verbatim, including the comma, dot and spaces. Code that
            // compares SelectedValue against it must match it character for character.
            @__ctrl.Value = "dddd, d. mmmm yyyy";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_DATE_CHOICE_DAY_MONTH_YEAR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the date item with Value "ddd, d. mmmm yyyy", captioned from
        /// CONFIG_PANEL_DATE_CHOICE_SHORT_DAY_FULL_MONTH_FULL_YEAR.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control60() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "ddd, d. mmmm yyyy";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_DATE_CHOICE_SHORT_DAY_FULL_MONTH_FULL_YEAR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the date item with Value "ddd, d. mmm yyyy", captioned from
        /// CONFIG_PANEL_DATE_CHOICE_SHORT_DAY_SHORT_MONTH_FULL_YEAR.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control61() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "ddd, d. mmm yyyy";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_DATE_CHOICE_SHORT_DAY_SHORT_MONTH_FULL_YEAR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the date item with Value "d. mmmm yyyy", which has no day-name part, captioned
        /// from CONFIG_PANEL_DATE_CHOICE_DAY_FULL_MONTH_FULL_YEAR.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control62() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "d. mmmm yyyy";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_DATE_CHOICE_DAY_FULL_MONTH_FULL_YEAR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the date item with Value "d. mmm yyyy", captioned from
        /// CONFIG_PANEL_DATE_CHOICE_DAY_SHORT_MONTH_FULL_YEAR.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control63() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "d. mmm yyyy";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_DATE_CHOICE_DAY_SHORT_MONTH_FULL_YEAR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the last date item, with Value "dd.mm.yyyy" and its caption from
        /// CONFIG_PANEL_DATE_CHOICE_ONLY_DIGITS.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control64() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "dd.mm.yyyy";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_DATE_CHOICE_ONLY_DIGITS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the seven date items in a fixed order: the empty entry first, then the six
        /// patterns. Item indexes follow this order, for example index 6 is "dd.mm.yyyy", so
        /// inserting an item shifts every later index. No item is marked Selected here, so the
        /// server-side SelectedIndex stays -1 until page code or posted data sets it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control57(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.__BuildControl__control58();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.__BuildControl__control59();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.__BuildControl__control60();
            @__ctrl.Add(@__ctrl3);
            System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.__BuildControl__control61();
            @__ctrl.Add(@__ctrl4);
            System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.__BuildControl__control62();
            @__ctrl.Add(@__ctrl5);
            System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.__BuildControl__control63();
            @__ctrl.Add(@__ctrl6);
            System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.__BuildControl__control64();
            @__ctrl.Add(@__ctrl7);
        }
        
        /// <summary>
        /// Builds the date format list box, stores it in ListBoxClockDateFormat, and fills it with
        /// the items from __BuildControl__control57.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxClockDateFormat() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxClockDateFormat = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxClockDateFormat";
            // With Rows set to 1 and Single selection, the list box renders as a one-line select
            // that allows one choice, so it behaves like a drop-down.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // The width is parsed with the current thread culture. "200px" contains no decimal
            // separator, so the result is 200 pixels under any culture.
            @__ctrl.Width = global::System.Web.UI.WebControls.Unit.Parse("200px", global::System.Threading.Thread.CurrentThread.CurrentCulture);
            // The items are added after the other properties. Adding them earlier would give the
            // same item list, because none of those properties touch Items.
            this.__BuildControl__control57(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the caption label for the time format list, with its text from the resource key
        /// TIME.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control65() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "TIME"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first time item. Like the first date item it has an empty Value, so selecting
        /// it posts back an empty string.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control67() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_TIME_CHOICE_NO_TIME"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the time item with Value "HH:MM:ss", captioned from
        /// CONFIG_PANEL_TIME_CHOICE_TIME_WITH_SECONDS. The string is stored exactly as written,
        /// mixed case included.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control68() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "HH:MM:ss";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_TIME_CHOICE_TIME_WITH_SECONDS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the time item with Value "HH:MM", captioned from
        /// CONFIG_PANEL_TIME_CHOICE_TIME_WITHOUT_SECONDS.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control69() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "HH:MM";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_TIME_CHOICE_TIME_WITHOUT_SECONDS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the three time items in order: the empty entry, the pattern with seconds, then the
        /// pattern without. Indexes 0 to 2 follow this order, and no item is preselected.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control66(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.__BuildControl__control67();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.__BuildControl__control68();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.__BuildControl__control69();
            @__ctrl.Add(@__ctrl3);
        }
        
        /// <summary>
        /// Builds the time format list box and stores it in ListBoxClockTimeFormat. It is a
        /// one-row, single-selection list like the date list, but 150px wide instead of 200px.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxClockTimeFormat() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxClockTimeFormat = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxClockTimeFormat";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = global::System.Web.UI.WebControls.Unit.Parse("150px", global::System.Threading.Thread.CurrentThread.CurrentCulture);
            // The three time items from __BuildControl__control66 are attached to this list's own
            // Items collection, so the date and time lists share no items.
            this.__BuildControl__control66(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the clock row's content cell. It holds a nested table, capped at 400px wide, with
        /// two rows: the DATE label beside the date list, and the TIME label beside the time list.
        /// The first label column is 50px wide.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control55() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // This literal opens the nested table, its first row and the first cell. The later
            // literals close and open cells and rows between the controls, so each one must stay
            // paired with the next to keep the table markup balanced.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <table class=\"tablepropertiesempty\" style=\"width:100%;max-width:400px\">\r\n            <tr>\r\n                <td style=\"width:50px\">\r\n                    "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControl__control56();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </td>\r\n                <td>\r\n                    "));
            System.Web.UI.WebControls.ListBox @__ctrl2;
            @__ctrl2 = this.__BuildControlListBoxClockDateFormat();
            @__parser.AddParsedSubObject(@__ctrl2);
            // This literal closes the date row and opens the time row, so the TIME label and time
            // list render in the second row of the nested table.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </td>\r\n            </tr>\r\n            <tr>\r\n                <td>\r\n                    "));
            System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.__BuildControl__control65();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </td>\r\n                <td>\r\n                    "));
            System.Web.UI.WebControls.ListBox @__ctrl4;
            @__ctrl4 = this.__BuildControlListBoxClockTimeFormat();
            @__parser.AddParsedSubObject(@__ctrl4);
            // This final literal closes the last cell, the time row and the nested table before
            // the outer cell ends.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </td>\r\n            </tr>\r\n        </table>\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the clock row's cells: the heading from __BuildControl__control53 first, then the
        /// content with both format lists from __BuildControl__control55.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control52(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            @__ctrl1 = this.__BuildControl__control53();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = this.__BuildControl__control55();
            @__ctrl.Add(@__ctrl2);
        }
        
        /// <summary>
        /// Creates the clock row, stores it in tr_clock, sets its ID to "tr_clock" and hides it
        /// with display:none, following the same steps as the other rows.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableRow __BuildControltr_clock() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTableRow))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            }
            this.tr_clock = @__ctrl;
            @__ctrl.ID = "tr_clock";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            // The cells are built only now, so the two list boxes and their items are created
            // while the row is being built, not before.
            this.__BuildControl__control52(@__ctrl.Cells);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the media row's heading label with the text from the resource key MEDIA.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control72() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "MEDIA"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the media row's bold heading cell around the label from
        /// __BuildControl__control72.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control71() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControl__control72();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the caption label placed before the media entries text box, with its text from
        /// CONFIG_PANEL_MEDIA_MAX_ENTRIES.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control74() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_MEDIA_MAX_ENTRIES"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the media entries text box, stores it in TextBoxMediaMaxEntries and sets its
        /// width to 30px. No initial Text, MaxLength or input mode is set here, so the box accepts
        /// any string the user types.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxMediaMaxEntries() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxMediaMaxEntries = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxMediaMaxEntries";
            // As with the list widths, parsing "30px" under the current culture always gives 30
            // pixels, because the string has no decimal separator.
            @__ctrl.Width = global::System.Web.UI.WebControls.Unit.Parse("30px", global::System.Threading.Thread.CurrentThread.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the description label shown under the media entries box, with its text from
        /// CONFIG_PANEL_MEDIA_MAX_ENTRIES_DESC.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control75() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_MEDIA_MAX_ENTRIES_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the media row's content cell: the caption label, a space, the text box, and then
        /// a smaller, padded div holding the description. The layout matches the touch row's
        /// content cell.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control73() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControl__control74();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" "));
            System.Web.UI.WebControls.TextBox @__ctrl2;
            @__ctrl2 = this.__BuildControlTextBoxMediaMaxEntries();
            @__parser.AddParsedSubObject(@__ctrl2);
            // The div opened here is closed by the literal after the description label, so only
            // that label takes the smaller font and the 20px top padding.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div style=\"font-size:smaller;padding-top:20px\">\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.__BuildControl__control75();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the media row's cells, heading from __BuildControl__control71 first and content
        /// from __BuildControl__control73 second.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control70(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            @__ctrl1 = this.__BuildControl__control71();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = this.__BuildControl__control73();
            @__ctrl.Add(@__ctrl2);
        }
        
        /// <summary>
        /// Creates the media entries row, stores it in tr_media_entries, gives it the ID
        /// "tr_media_entries" and hides it with display:none.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableRow __BuildControltr_media_entries() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTableRow))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            }
            this.tr_media_entries = @__ctrl;
            @__ctrl.ID = "tr_media_entries";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            // The row's cells come from __BuildControl__control70, which puts the heading before
            // the content.
            this.__BuildControl__control70(@__ctrl.Cells);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the bold heading label for the background row, with its text from the resource
        /// key BACKGROUND.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control78() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BACKGROUND"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the background heading cell by wrapping the label from __BuildControl__control78
        /// in literal &lt;b&gt; tags. The opening and closing tags are split across two literals,
        /// like the other heading cells here.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control77() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControl__control78();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
            return @__ctrl;
        }
    }
}
