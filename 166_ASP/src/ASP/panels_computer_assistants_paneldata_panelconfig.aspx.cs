/*
 * Builds the server control tree for a settings panel: four styled table rows and four on/off
 * drop-down lists. Each row builder creates an HtmlTableRow, stores it in a page field, sets its
 * ID and inline style, then passes its Cells collection to a cell-tree method that appends a
 * caption cell and then a control cell. Control-cell builders call small factory methods for text
 * boxes, list boxes and check boxes; each factory first stores the new control in its page field,
 * then applies the stylesheet skin, then sets ID and layout. Child controls and literal text go in
 * through IParserAccessor.AddParsedSubObject, so the order of those calls is the order in which
 * they render. The four feature lists share one shape: a single-row list whose items are "None"
 * with value "0" followed by "True" with value "1".
 */
namespace ASP {
    
    
    public partial class panels_computer_assistants_paneldata_panelconfig_aspx : Panels_Computer_Assistants_PanelData_PanelConfig, System.Web.IHttpHandler {
        
        #pragma warning disable 1591
        
        /// <summary>
        /// Creates the text box for the maximum number of media entries. The attributes make the
        /// debugger step over this method by default and keep it from being inlined, so it stays a
        /// separate frame in stack traces. No Text is set here, so the box starts empty until other
        /// page code fills it, and it accepts any text, including non-numbers.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxMediaMaxEntries() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            // A new instance is made on every call; a second call would overwrite the field with
            // the second box and leave the first one outside the field.
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            
            #line 1 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // The field is assigned before the skin call because that call goes through
            // this.TextBoxMediaMaxEntries; at this point the field and @__ctrl are the same
            // object.
            this.TextBoxMediaMaxEntries = @__ctrl;
            
            #line default
            #line hidden
            // Skin properties are applied before the explicit settings below; since later
            // assignments replace earlier ones, the 30 pixel Width wins over any width the skin
            // supplies.
            this.TextBoxMediaMaxEntries.ApplyStyleSheetSkin(this);
            // The ID is the name other page code and postback data use to find this box, so
            // renaming it means changing every lookup by that string.
            @__ctrl.ID = "TextBoxMediaMaxEntries";
            // Unit.Parse reads "30px" as a Unit with value 30 and UnitType.Pixel.
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("30px");
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the control cell of the media-entries row: a caption literal, the max-entries
        /// text box, and a literal block of help notes. The three AddParsedSubObject calls run in
        /// display order, so moving the text-box call moves the box relative to the caption and the
        /// notes.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control237() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            // The "td" tag name makes a normal data cell; passing "th" would make a header cell
            // with different default browser styling.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            // The cell is used through IParserAccessor so that both literal markup and server
            // controls can be appended as children in one ordered sequence.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line default
            #line hidden
            // Browsers collapse the leading line break and spaces, so only the &nbsp; entity gives
            // visible spacing before the caption text.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                    &nbsp; Entries max:"));
            
            #line 208 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 209 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 209 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // The box comes from its factory, so its field is already set and its skin already
            // applied by the time it is placed in the cell.
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.__BuildControlTextBoxMediaMaxEntries();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            // The notes tell the user that at most 1000 entries are shown, that a negative value
            // is read as 1000, that 0 means all entries, and that a server restart is needed; this
            // literal only displays that text and applies none of those rules to the box.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                                    <br /><br />
                                    * The max display limit is <b>1000</b>so, a negative value will be interpreted as 1000, if entered a value of 0 means also all entries.
                                    <br />
                                    * Multiplayer games with more of a 1000 entries may not update all entries.
                                    <br />
                                    * A server restart is required.
                                "));
            
            #line 218 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the media-entries row with two cells: first the cell from
        /// __BuildControl__control236, then the control cell from __BuildControl__control237. It
        /// adds to the collection it is given instead of returning a new one, so the cells become
        /// children of whichever row owns that collection.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTreeMediaEntriesCells(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            // One local is reused for both cells; each cell is added to the collection before the
            // variable is overwritten, so both remain in the row.
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            
            #line 205 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 205 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 205 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control236();
            
            #line default
            #line hidden
            // Adding the first cell before the second keeps the caption on the left of the text
            // box in the rendered row.
            @__ctrl.Add(@__ctrl1);
            
            #line 206 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 206 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 206 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control237();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 217 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates the media-entries row, stores it in tr_media_entries and fills it. With the
        /// whole row in a field with a fixed ID, page code can show, hide or restyle the setting as
        /// one unit rather than cell by cell.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControl__control235() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            
            #line 204 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // The field now refers to this row, so any later change through tr_media_entries acts
            // on the row that is being placed in the page.
            this.tr_media_entries = @__ctrl;
            
            #line default
            #line hidden
            // The style goes out as a literal HTML attribute: 9 pixel font and 7 pixel top
            // padding, the same string used on all four rows built here, so changing one without
            // the others makes the rows look uneven.
            @__ctrl.ID = "tr_media_entries";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "font-size: 9px; padding-top: 7px;");
            
            #line 204 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // Cells are built after ID and style are set, and the row passes its own Cells
            // collection, so the caption and control cells are attached directly to this row.
            this.__BuildControlTreeMediaEntriesCells(@__ctrl.Cells);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the list for the topo display mode. Rows = 1 renders a select with size 1, which
        /// browsers show as a drop-down, and Single selection allows one chosen value at a time.
        /// This builder adds no items, so the list is empty when it returns.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxTopoDisplayMode() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            
            #line 1 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.ListBoxTopoDisplayMode = @__ctrl;
            
            #line default
            #line hidden
            // The skin is applied through the field just assigned; Rows, SelectionMode and the 150
            // pixel Width are set after it and so replace any skin values for those properties.
            this.ListBoxTopoDisplayMode.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTopoDisplayMode";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // 150 pixels is narrower than the 220 pixel single-click and zoom lists, so long item
            // texts added later may be cut off in this list.
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("150px");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("runat", "server");
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the horizontal flip check box. The Text starts with a space, which separates the
        /// label from the box when rendered; Checked is not set here, so the box starts unchecked
        /// until page code sets it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxFlipHorizontal() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.CheckBox();
            
            #line 1 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.CheckBoxFlipHorizontal = @__ctrl;
            
            #line default
            #line hidden
            this.CheckBoxFlipHorizontal.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxFlipHorizontal";
            // Text is the label shown beside the box, not a value sent back on postback; on
            // postback only the checked state is sent.
            @__ctrl.Text = " Flip Horizontal";
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the vertical flip check box in the same way as the horizontal one. The two are
        /// separate controls with separate fields, so any combination of the two checked states is
        /// possible.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxFlipVertical() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.CheckBox();
            
            #line 1 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.CheckBoxFlipVertical = @__ctrl;
            
            #line default
            #line hidden
            this.CheckBoxFlipVertical.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxFlipVertical";
            @__ctrl.Text = " Flip Vertical";
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the control cell of the map row: the display-mode list, then the horizontal flip
        /// box, then the vertical flip box. The literal double &lt;br /&gt; tags between them stack
        /// the three controls vertically; without them the controls would sit on one line.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control239() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line default
            #line hidden
            // The opening whitespace literal comes first so the list follows the markup's line
            // break, and it has no visible effect because browsers collapse whitespace.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                    "));
            
            #line 236 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 236 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 236 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // The list is placed first in the cell, above both check boxes.
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.__BuildControlListBoxTopoDisplayMode();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            // Two line breaks put a blank line between the list and the first check box.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                    <br /><br />\r\n                                    "));
            
            #line 238 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 238 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 238 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // The horizontal flip box follows the list and its spacing literal, in the same order
            // as the calls here.
            System.Web.UI.WebControls.CheckBox @__ctrl2 = this.__BuildControlCheckBoxFlipHorizontal();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl2);
            // The same double line break separates the two check boxes, giving the same spacing as
            // between the list and the first box.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                    <br /><br />\r\n                                    "));
            
            #line 240 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 240 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 240 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // The vertical flip box is the last control in the cell.
            System.Web.UI.WebControls.CheckBox @__ctrl3 = this.__BuildControlCheckBoxFlipVertical();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl3);
            // The trailing whitespace literal ends the cell and has no visible content.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("  \r\n                                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the map row: the caption cell from __BuildControl__control238 goes first, then the
        /// control cell from __BuildControl__control239. Swapping the two Add calls would place the
        /// caption to the right of the controls.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTreeMapCells(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            
            #line 233 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 233 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 233 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control238();
            
            #line default
            #line hidden
            // The caption cell must be added before the local is reused for the control cell, or
            // it would never reach the row.
            @__ctrl.Add(@__ctrl1);
            
            #line 234 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 234 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 234 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control239();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 245 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates the map row, stores it in tr_map, and gives it the ID "tr_map" and the shared
        /// inline style before building its cells. Its layout matches the other three rows, so the
        /// same show, hide or restyle handling through the field applies.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControl__control230() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            
            #line 232 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // After this assignment, tr_map refers to this row and stays on it unless the builder
            // runs again.
            this.tr_map = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "tr_map";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "font-size: 9px; padding-top: 7px;");
            
            #line 232 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // Building the cells after the style is set keeps the style on the row element, with
            // the cells inheriting the 9 pixel font.
            this.__BuildControlTreeMapCells(@__ctrl.Cells);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption cell for the map row: one literal that reads "Topo view mode when single click
        /// is" and holds no server controls, so the cell renders only that text.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control238() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line default
            #line hidden
            // The leading line break and spaces are collapsed by browsers, so the caption starts
            // at the cell's left edge.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                 Topo view mode when single click is"));
            
            #line 234 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the single-click mode list: one visible row, one selection at a time, 220 pixels
        /// wide. Like the display-mode list, it gets no items from this builder, so it is empty
        /// when returned.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxSingleClickMode() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            
            #line 1 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.ListBoxSingleClickMode = @__ctrl;
            
            #line default
            #line hidden
            this.ListBoxSingleClickMode.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxSingleClickMode";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // At 220 pixels this list and the zoom list line up with each other; the display-mode
            // list stays at 150.
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("220px");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("runat", "server");
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the control cell of the single-click row: the single-click list followed by a
        /// literal whose text comes from the page's string resource through
        /// CreateResourceBasedLiteralControl, not from a string in this method. That literal is
        /// added after the list, so it renders after the list.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control241() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                    "));
            
            #line 264 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 264 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 264 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // The list is built and placed before the resource literal, so it comes first in the
            // cell.
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.__BuildControlListBoxSingleClickMode();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            // The resource literal is an ordinary child of the cell, like the inline literals, but
            // its wording is read from the page's resources, so changing that text means changing
            // the resource it is read from.
            @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(1016, 517, false));
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the single-click row: the caption cell from __BuildControl__control240 goes first,
        /// then the control cell from __BuildControl__control241, giving a caption column on the
        /// left and a control column on the right, as in the other rows.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTreeSingleClickModeCells(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            
            #line 261 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 261 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 261 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control240();
            
            #line default
            #line hidden
            // The caption cell is added first so it renders as the row's first td.
            @__ctrl.Add(@__ctrl1);
            
            #line 262 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 262 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 262 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control241();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 268 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates the single-click row, stores it in tr_topo_singleclick_mode, and sets its ID and
        /// the shared style before its cells are built.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControl__control232() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            
            #line 260 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.tr_topo_singleclick_mode = @__ctrl;
            
            #line default
            #line hidden
            // The ID string matches the field name, so lookups by ID and access through the field
            // reach the same row.
            @__ctrl.ID = "tr_topo_singleclick_mode";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "font-size: 9px; padding-top: 7px;");
            
            #line 260 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.__BuildControlTreeSingleClickModeCells(@__ctrl.Cells);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption cell for the single-click row: one literal that reads "Display on start". The
        /// trailing spaces after the text are collapsed by browsers and add no visible gap.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control240() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                 Display on start  "));
            
            #line 262 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the zoom mode list: one visible row, one selection, 220 pixels wide, and no
        /// items added by this builder.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxZoomMode() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            
            #line 1 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.ListBoxZoomMode = @__ctrl;
            
            #line default
            #line hidden
            // The skin is applied before Rows, SelectionMode and Width are set, so those three
            // explicit values replace whatever the skin gives them.
            this.ListBoxZoomMode.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxZoomMode";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("220px");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("runat", "server");
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the control cell of the zoom row: the zoom list, then a literal read from the
        /// page's string resource, in that order.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control242() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                    "));
            
            #line 284 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 284 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 284 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // The zoom list is created and stored in ListBoxZoomMode before it is added to this
            // cell.
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.__BuildControlListBoxZoomMode();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            // This resource literal comes from the same page resource as the one in the
            // single-click cell, but reads a different part of it, so each cell shows its own
            // text.
            @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(1533, 416, false));
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the zoom row: the caption from __BuildControl__control243 goes in first, then the
        /// control cell from __BuildControl__control242. The order of the Add calls sets the column
        /// order, not the numbers in the builder names.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTreeZoomModeCells(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            
            #line 281 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 281 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 281 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // Even though its builder number is the higher one, this caption cell is added first
            // and so becomes the left column.
            @__ctrl1 = this.__BuildControl__control243();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 282 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 282 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 282 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control242();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 288 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates the zoom row, stores it in tr_topo_zoom_mode, and sets its ID and the shared
        /// style before its cells are built.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControl__control233() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            
            #line 280 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.tr_topo_zoom_mode = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "tr_topo_zoom_mode";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "font-size: 9px; padding-top: 7px;");
            
            #line 280 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // The row's own Cells collection is passed in, so the zoom cells are attached to this
            // row and not to another one.
            this.__BuildControlTreeZoomModeCells(@__ctrl.Cells);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption cell for the zoom row: one literal that reads "Display topo in zoom mode or
        /// global view", with no controls.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control243() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                 Display topo in zoom mode or global view"));
            
            #line 282 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a td that holds only a whitespace literal, so it renders as an empty-looking cell
        /// of normal width.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control246() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                 "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "None" list item. Text is what the user sees and Value is what the selected
        /// item reports back; here those are "None" and "0".
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control245() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 303 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl.Text = "None";
            
            #line default
            #line hidden
            // The value is the string "0", not a number, so code that reads SelectedValue gets
            // text and must convert it to use it as a number.
            @__ctrl.Value = "0";
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "True" list item, with the value string "1". Together with "None" it gives
        /// the list a 0 or 1 choice.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control267() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 305 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl.Text = "True";
            
            #line default
            #line hidden
            @__ctrl.Value = "1";
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills a list's item collection with "None" and then "True". With None at index 0, a
        /// size-1 select that has no selected option shows None and, under standard HTML rules,
        /// submits "0", so the off state is the default when nothing is chosen.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control244(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            
            #line 303 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 303 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 303 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control245();
            
            #line default
            #line hidden
            // Adding None first puts it at index 0; reversing the two Add calls would make True
            // the default choice shown.
            @__ctrl.Add(@__ctrl1);
            
            #line 304 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 304 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 304 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control267();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 305 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates the map feature list: one visible row, single selection, 50 pixels wide, filled
        /// with the None/True pair by __BuildControl__control244. The items are added after the
        /// skin and layout steps, onto the Items collection of this same list.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxFeatureMap() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            
            #line 1 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.ListBoxFeatureMap = @__ctrl;
            
            #line default
            #line hidden
            this.ListBoxFeatureMap.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxFeatureMap";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // 50 pixels fits the short words "None" and "True"; longer item texts would be cut off
            // at this width.
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("50px");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("runat", "server");
            
            #line 302 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // The list hands over its own Items collection, so the two items become its options in
            // the order they are added.
            this.__BuildControl__control244(@__ctrl.Items);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "None" item, with value "0", for the assistants feature list.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control269() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 320 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl.Text = "None";
            
            #line default
            #line hidden
            @__ctrl.Value = "0";
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "True" item, with value "1", for the assistants feature list.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control298() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 319 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl.Text = "True";
            
            #line default
            #line hidden
            @__ctrl.Value = "1";
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the assistants feature list with None and then True. The None builder is called
        /// first even though its number is higher, so None sits at index 0 and is the default
        /// choice shown, as in the other feature lists.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control268(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            
            #line 320 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 320 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 320 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control269();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 321 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 321 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 321 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control298();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 322 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates the assistants feature list, stored in ListBoxFeatureAssitants under the ID
        /// "ListBoxFeatureAssitants", with one visible row, single selection and a 50 pixel width.
        /// Both the field and the ID use this exact spelling, so lookups must use it too.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxFeatureAssitants() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            
            #line 1 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.ListBoxFeatureAssitants = @__ctrl;
            
            #line default
            #line hidden
            this.ListBoxFeatureAssitants.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxFeatureAssitants";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("50px");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("runat", "server");
            
            #line 318 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // Items are added after the layout properties are set; the order does not change how
            // the list renders, but the two items must be added before the list is returned.
            this.__BuildControl__control268(@__ctrl.Items);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "None" item, with value "0", for the panels feature list.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control287() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 336 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl.Text = "None";
            
            #line default
            #line hidden
            @__ctrl.Value = "0";
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "True" item, with value "1", for the panels feature list.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control325() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 335 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl.Text = "True";
            
            #line default
            #line hidden
            @__ctrl.Value = "1";
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the panels feature list with None at index 0 and True at index 1, so "0" is what a
        /// size-1 select submits when nothing is chosen.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control299(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            
            #line 336 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 336 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 336 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control287();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 337 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 337 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 337 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control325();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 338 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates the panels feature list, stored in ListBoxFeaturePanels: one row, single
        /// selection, 50 pixels wide, with the None/True pair added by __BuildControl__control299.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxFeaturePanels() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            
            #line 1 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.ListBoxFeaturePanels = @__ctrl;
            
            #line default
            #line hidden
            this.ListBoxFeaturePanels.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxFeaturePanels";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("50px");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("runat", "server");
            
            #line 334 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.__BuildControl__control299(@__ctrl.Items);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "None" item, with value "0", for the media audio feature list.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control326() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 352 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl.Text = "None";
            
            #line default
            #line hidden
            @__ctrl.Value = "0";
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "True" item, with value "1", for the media audio feature list.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control330() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 351 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl.Text = "True";
            
            #line default
            #line hidden
            @__ctrl.Value = "1";
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the media audio feature list with None and then True; the same index and default
        /// rules as the other three feature lists apply.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control327(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            
            #line 352 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 352 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 352 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control326();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 353 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 353 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
            
            #line 353 "panels_computer_assistants_paneldata_panelconfig.aspx"
            @__ctrl1 = this.__BuildControl__control330();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 354 "panels_computer_assistants_paneldata_panelconfig.aspx"
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates the media audio feature list, stored in ListBoxFeatureMediaAudio: one visible
        /// row, single selection, 50 pixels wide, filled by __BuildControl__control327. Like the
        /// other feature lists, it sets no selected item here, so what is shown first comes from
        /// item order alone.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxFeatureMediaAudio() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            
            #line 1 "panels_computer_assistants_paneldata_panelconfig.aspx"
            this.ListBoxFeatureMediaAudio = @__ctrl;
            
            #line default
            #line hidden
            this.ListBoxFeatureMediaAudio.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxFeatureMediaAudio";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("50px");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("runat", "server");
            
            #line 350 "panels_computer_assistants_paneldata_panelconfig.aspx"
            // The list passes its own Items collection, so the None/True pair is attached to this
            // list as its two options.
            this.__BuildControl__control327(@__ctrl.Items);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #pragma warning restore 1591
    }
}
