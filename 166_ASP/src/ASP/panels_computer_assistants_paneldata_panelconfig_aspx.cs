/*
 * Builds the parts of the panel configuration page that hold the auto-boot and advanced settings.
 * These are four table rows that start hidden, nine hidden URL text boxes, a one-row auto-boot
 * list with two items, seven weekday check boxes, and three 60-pixel text boxes for hour, memory
 * and CPU limits. Each builder creates one control, stores it in the matching page field so the
 * code-behind can reach it, sets its ID and attributes, and returns it to the caller that places
 * it. Row builders pass their Cells collection to a helper that appends cells, so the helper's
 * call order fixes the column order. The hidden state set here through a style attribute is what
 * button_advanced_click later reads and toggles through each row's Style collection.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    public partial class panels_computer_assistants_paneldata_panelconfig_aspx : global::Panels_Computer_Assistants_PanelData_PanelConfig, System.Web.IHttpHandler {
        /// <summary>
        /// Appends the two cells of the security row: the cell from __BuildControllabel_auto_boot_
        /// first, then the one from __BuildControl__control5, so swapping the two Add calls swaps
        /// the columns. NoInlining keeps each builder as its own call. DebuggerNonUserCode lets a
        /// debugger set to Just My Code step over it. Both attributes are on every method here.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__Render__control3(System.Web.UI.HtmlControls.HtmlTableCellCollection @__parser) {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__t;
            // The local only carries each new cell from its builder to Add; every call builds a
            // fresh cell, so no cell is shared between rows.
            @__t = @__BuildControllabel_auto_boot_();
            @__parser.Add(@__t);
            @__t = @__BuildControl__control5();
            @__parser.Add(@__t);
        }
        
        /// <summary>
        /// Builds the security row and stores it in tr_advanced_security before filling it. The row
        /// is hidden with a raw style attribute, which its Style collection exposes as a display
        /// entry of none. button_advanced_click switches that entry between none and inline.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_advanced_security() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            // The field is set before the row is filled and returned, so the code-behind sees the
            // same row object that ends up in the page.
            this.tr_advanced_security = @__ctrl;
            @__ctrl.ID = "tr_advanced_security";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            // The cells are added only after the ID and hidden style are in place, so the row is
            // complete before its caller receives it.
            this.@__Render__control3(@__ctrl.Cells);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the only cell of the header row: an empty td that spans two columns and takes its
        /// look from the blank class.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control8() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            // A span of 2 matches the two cells used in the security and links rows, so this
            // single cell covers the full table width.
            @__ctrl.ColSpan = 2;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "blank");
            return @__ctrl;
        }
        
        /// <summary>
        /// Gives the header row its single full-width cell. With only one Add call, the row has one
        /// column.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__Render__control7(System.Web.UI.HtmlControls.HtmlTableCellCollection @__parser) {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__t;
            @__t = this.@__BuildControl__control8();
            @__parser.Add(@__t);
        }
        
        /// <summary>
        /// Builds tr_advanced_header, which is hidden at first. button_advanced_click shows this
        /// row only while the other three advanced rows are hidden, and hides it when they are
        /// shown. Before the first click, all four rows are hidden.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_advanced_header() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            this.tr_advanced_header = @__ctrl;
            @__ctrl.ID = "tr_advanced_header";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            // The header row has no other content, so showing it adds only an empty spanning cell
            // to the table.
            this.@__Render__control7(@__ctrl.Cells);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the only cell of tr_advanced: a two-column td whose sole content is a line-break
        /// literal, so the row carries no input controls of its own.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control11() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            @__ctrl.ColSpan = 2;
            // Children go in through IParserAccessor, the same path markup content takes, so the
            // literal becomes a child control of the cell and is written out with it.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Gives tr_advanced its one spanning cell.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__Render__control10(System.Web.UI.HtmlControls.HtmlTableCellCollection @__parser) {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__t;
            @__t = this.@__BuildControl__control11();
            @__parser.Add(@__t);
        }
        
        /// <summary>
        /// Builds tr_advanced, the row whose display entry button_advanced_click tests to decide
        /// whether the advanced section is open. Because it starts as none, the first click reads
        /// it as closed and opens the section.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_advanced() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            this.tr_advanced = @__ctrl;
            @__ctrl.ID = "tr_advanced";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            // The cell is added after the hidden style is set, so the whole row, cell included,
            // stays out of view until the toggle shows it.
            this.@__Render__control10(@__ctrl.Cells);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the left cell of the links row. It holds only whitespace, so the URL boxes in the
        /// right cell sit in the second column like the other two-cell rows.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control14() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n               "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxUrl1, the first of nine URL boxes that differ only in ID and field. Each
        /// box is hidden with an inline display:none style. It is still written to the page and its
        /// value is still posted with the form; it is just not visible.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl_TextBoxUrl1() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxUrl1 = @__ctrl;
            // The skin is applied before ID and attributes are set, so any value set below
            // replaces a value the skin set for the same property.
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxUrl1";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern, bound to TextBoxUrl2. The ID must stay distinct from its siblings, because
        /// ASP.NET reports an error when two controls in one naming container share an ID.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl_TextBoxUrl2() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxUrl2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxUrl2";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern, bound to TextBoxUrl3.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl_TextBoxUrl3() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxUrl3 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxUrl3";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern, bound to TextBoxUrl4.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl_TextBoxUrl4() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxUrl4 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxUrl4";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern, bound to TextBoxUrl5.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl_TextBoxUrl5() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxUrl5 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxUrl5";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern, bound to TextBoxUrl6.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl_TextBoxUrl6() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxUrl6 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxUrl6";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern, bound to TextBoxUrl7.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl_TextBoxUrl7() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxUrl7 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxUrl7";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern, bound to TextBoxUrl8.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl_TextBoxUrl8() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxUrl8 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxUrl8";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern, bound to TextBoxUrl9, the last of the nine boxes placed in the links cell.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl_TextBoxUrl9() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxUrl9 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxUrl9";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the right cell of the links row. It calls the nine URL builders in order and adds
        /// each result between whitespace literals. The order of the AddParsedSubObject calls is
        /// the order in which the boxes appear in the cell and in the posted form.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control13() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The whitespace literals only reproduce the markup's line breaks between boxes.
            // Removing them changes the output text but not the controls or their values.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n             "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1;
            // Each builder also stores its box in the page field, so once this method returns, the
            // fields TextBoxUrl1 to TextBoxUrl9 all refer to controls inside this cell.
            @__ctrl1 = this.@__BuildControl_TextBoxUrl1();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n             "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2;
            @__ctrl2 = this.@__BuildControl_TextBoxUrl2();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n             "));
            global::System.Web.UI.WebControls.TextBox @__ctrl3;
            @__ctrl3 = this.@__BuildControl_TextBoxUrl3();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl4;
            @__ctrl4 = this.@__BuildControl_TextBoxUrl4();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl5;
            @__ctrl5 = this.@__BuildControl_TextBoxUrl5();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl6;
            @__ctrl6 = this.@__BuildControl_TextBoxUrl6();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl7;
            @__ctrl7 = this.@__BuildControl_TextBoxUrl7();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl8;
            @__ctrl8 = this.@__BuildControl_TextBoxUrl8();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl9;
            @__ctrl9 = this.@__BuildControl_TextBoxUrl9();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n             "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the links row: first the whitespace cell, then the cell holding the nine URL
        /// boxes, which gives the same two-column layout as the security row.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__Render__control9(System.Web.UI.HtmlControls.HtmlTableCellCollection @__parser) {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__t;
            @__t = this.@__BuildControl__control14();
            @__parser.Add(@__t);
            @__t = this.@__BuildControl__control13();
            @__parser.Add(@__t);
        }
        
        /// <summary>
        /// Builds tr_advanced_links. It is hidden at first and is shown and hidden together with
        /// tr_advanced by button_advanced_click.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_advanced_links() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            this.tr_advanced_links = @__ctrl;
            @__ctrl.ID = "tr_advanced_links";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            // Both cells are added after the hidden style is set, so the URL boxes stay out of
            // view until the section is opened, and they are hidden by their own style as well.
            this.@__Render__control9(@__ctrl.Cells);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a td whose only content is a whitespace literal.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control15() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n               "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the item shown as No, with value 2. load_data and update_auto_boot_config compare
        /// values, not texts. In update_auto_boot_config, value 2 takes the branch that writes boot
        /// as true and default as NO_INHERITED.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl1() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Changing a value here changes which branch load_data selects and which branch
            // update_auto_boot_config takes, even if the shown text stays the same.
            @__ctrl.Value = "2";
            @__ctrl.Text = "No";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the item shown as Si, with value 1. load_data selects it when the stored default
        /// attribute is INHERITED. update_auto_boot_config turns it back into boot false with
        /// default INHERITED, so this choice survives a load and save unchanged.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl2() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1";
            @__ctrl.Text = "Si";
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the two items in order, No first and then Si, which is the order the list shows
        /// them in.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__Render__control16(System.Web.UI.WebControls.ListItemCollection @__parser) {
            global::System.Web.UI.WebControls.ListItem @__t;
            @__t = this.@__BuildControl1();
            @__parser.Add(@__t);
            @__t = this.@__BuildControl2();
            @__parser.Add(@__t);
        }
        
        /// <summary>
        /// Builds ListBoxAutoBoot as a single-selection list, one row high, 50 pixels wide, with
        /// the rounded-corners class, and then fills its Items. With single selection,
        /// SelectedValue holds at most one value, which the branch tests in update_auto_boot_config
        /// rely on. When nothing is selected, SelectedValue is empty and none of those branches
        /// runs.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxAutoBoot() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxAutoBoot = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAutoBoot";
            // One row makes the list one item high, so only the selected or first item shows at a
            // time.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "rounded-corners");
            global::System.Web.UI.WebControls.ListItemCollection @__ctrl1;
            // The items are added to the new list's own collection before the list is returned, so
            // the caller receives it already filled.
            @__ctrl1 = ((global::System.Web.UI.WebControls.ListItemCollection)(@__ctrl.Items));
            this.@__Render__control16(@__ctrl1);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Sunday box, stored in CheckBoxAutoBootSunday. load_data checks it when the
        /// sunday attribute is the string true. update_auto_boot_config writes it back only for the
        /// pc and free pc panel types.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxAutoBootSunday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.CheckBoxAutoBootSunday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxAutoBootSunday";
            // The label is Domingo followed by two spaces, which separates this box from the next
            // when they sit on one line.
            @__ctrl.Text = "Domingo  ";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Monday box, labeled Lunes, bound to the monday attribute by load_data and
        /// update_auto_boot_config in the same way as Sunday.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxAutoBootMonday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.CheckBoxAutoBootMonday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxAutoBootMonday";
            @__ctrl.Text = "Lunes  ";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Tuesday box, labeled Martes, bound to the tuesday attribute.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxAutoBootTuesday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.CheckBoxAutoBootTuesday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxAutoBootTuesday";
            @__ctrl.Text = "Martes  ";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Wednesday box, labeled Miercoles, bound to the wednesday attribute.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxAutoBootWednesday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.CheckBoxAutoBootWednesday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxAutoBootWednesday";
            @__ctrl.Text = "Miercoles  ";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Thursday box, labeled Jueves, bound to the thursday attribute.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxAutoBootThursday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.CheckBoxAutoBootThursday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxAutoBootThursday";
            @__ctrl.Text = "Jueves  ";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Friday box, labeled Viernes, bound to the friday attribute.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxAutoBootFriday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.CheckBoxAutoBootFriday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxAutoBootFriday";
            @__ctrl.Text = "Viernes  ";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Saturday box, labeled Sabado, bound to the saturday attribute. It is the last
        /// of the seven day boxes.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxAutoBootSaturday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.CheckBoxAutoBootSaturday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxAutoBootSaturday";
            @__ctrl.Text = "Sabado  ";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the 60-pixel hour box. load_data fills it from the hour attribute.
        /// update_auto_boot_config does not read it back, so save_data copies the hour already
        /// stored in the configuration.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAutoBootHour() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxAutoBootHour = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAutoBootHour";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width: 60px");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the 60-pixel box for max_memo. update_auto_boot_config parses it as a whole
        /// number of zero or more. An empty or blank box is refilled from the stored value instead
        /// of clearing it.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAutoBootMaxMemo() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxAutoBootMaxMemo = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAutoBootMaxMemo";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width: 60px");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the 60-pixel box for max_cpu_percent. update_auto_boot_config accepts whole
        /// numbers from 0 to 100 inclusive: 0 and 100 pass, while 101 or -1 add an error message
        /// and leave the stored value unchanged.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAutoBootMaxCpu() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxAutoBootMaxCpu = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAutoBootMaxCpu";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width: 60px");
            return @__ctrl;
        }
    }
}
