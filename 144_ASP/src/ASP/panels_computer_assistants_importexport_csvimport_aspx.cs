#pragma warning disable 1591

namespace ASP {
    using System;
    using System.Diagnostics;
    
    
    /// <summary>
    ///panels_computer_assistants_importexport_csvimport_aspx
    /// </summary>
    public partial class panels_computer_assistants_importexport_csvimport_aspx : Panels_Computer_Assistants_ImportExport_CSVImport, System.Web.IHttpHandler {
        
        /// <summary>
        /// Creates the row-choice list for assignment row 9. NoInlining keeps each builder as its
        /// own frame in stack traces, and DebuggerNonUserCode lets a debugger with Just My Code
        /// step over it. There is no AutoPostBack, so a change here only runs the client function
        /// and reaches the server with the next postback.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxAssignmentRow9() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            // The field is set before any configuration, so page code reading
            // ListBoxAssignmentRow9 gets this same instance that the caller later puts into the
            // tree.
            this.ListBoxAssignmentRow9 = @__ctrl;
            // The theme skin is applied first, so the ID, Rows, Width and selection mode set below
            // override whatever the skin assigns.
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow9";
            // With Rows = 1 and single selection the list renders as a select element of size 1,
            // which browsers show as a drop-down.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Fixes the width at 180 px. The onchange attribute set next is written as-is into the
            // rendered tag and passes the list element itself to the browser function
            // onCallbackEBCPListBoxAssignmentRow.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "onCallbackEBCPListBoxAssignmentRow(this)");
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the attribute list for assignment row 9. It matches the row list in size and
        /// layout, but it calls a different client function and also posts the form back when its
        /// selection changes.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxAssignmentAttr9() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxAssignmentAttr9 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr9";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "onCallbackEBCPListBoxAssignmentAttribut(this)");
            // With AutoPostBack the list box renders its own postback script in onchange alongside
            // the client call set above. A selection change then runs the browser function and
            // submits the form, and the server raises SelectedIndexChanged.
            @__ctrl.AutoPostBack = true;
            // ListBoxAssignmentAttribut_SelectedIndexChanged is the single handler for the
            // attribute lists of rows 9 to 12. The sender argument is the only thing that
            // identifies which of them raised the event.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 120 px free-text attribute box for row 9. Its caller is div_assignment9, not
        /// the page, so the box renders inside that hidden layer.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAssignmentAttr9() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxAssignmentAttr9 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr9";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a div that renders with display:none, absolute positioning and z-index 999, so
        /// once shown it floats above the surrounding content instead of shifting the layout. It
        /// holds the row 9 attribute text box between a bold "[" and a bold "]".
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldiv_assignment9() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_assignment9 = @__ctrl;
            // The fixed ID lets the div be found by this name on the server and, through its
            // rendered id, by client script.
            @__ctrl.ID = "div_assignment9";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position:absolute;Z-INDEX:999;display:none");
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl(@"
        		          <span style=""font-weight:bold;"">[</span>
        		          "));
            // The text box comes from its own builder, which also stores it in
            // TextBoxAssignmentAttr9. The order of the three AddParsedSubObject calls fixes the
            // render order as "[", box, "]". The literals keep their whitespace verbatim.
            global::System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxAssignmentAttr9();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(@__ctrl1);
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl(@"
        		          <span style=""font-weight:bold;"">]</span>
        	          "));
            // The div is returned unattached, and the caller decides where it goes in the tree.
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 100 px suffix box for row 9. It has no events or attributes, so its text
        /// reaches the server only as posted form data.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAssignmentSuffix9() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxAssignmentSuffix9 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix9";
            // The width of 100 px makes this narrower than the 120 px attribute box and the 180 px
            // lists of the same row.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the row-choice list for assignment row 10. It is identical to the row 9 list
        /// apart from the number in its ID and field, and it calls the same client function.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxAssignmentRow10() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxAssignmentRow10 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow10";
            // A single visible row plus single selection again gives a drop-down. Changing either
            // value would turn it into a scrolling list box and alter the row layout.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "onCallbackEBCPListBoxAssignmentRow(this)");
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the attribute list for assignment row 10. Like the row 9 list it calls
        /// onCallbackEBCPListBoxAssignmentAttribut in the browser and posts back to the shared
        /// server handler.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxAssignmentAttr10() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxAssignmentAttr10 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr10";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "onCallbackEBCPListBoxAssignmentAttribut(this)");
            // Without this flag the shared SelectedIndexChanged handler would only run on some
            // later postback, not at the moment the selection changes.
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 120 px attribute text box for row 10. It is placed only inside
        /// div_assignment10.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAssignmentAttr10() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxAssignmentAttr10 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr10";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the hidden floating div for row 10 with the same style and bracket layout as row
        /// 9. Only the ID, the field and the embedded text box differ.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldiv_assignment10() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_assignment10 = @__ctrl;
            @__ctrl.ID = "div_assignment10";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position:absolute;Z-INDEX:999;display:none");
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl(@"
        		          <span style=""font-weight:bold;"">[</span>
        		          "));
            global::System.Web.UI.WebControls.TextBox @__ctrl6;
            // Builds and stores TextBoxAssignmentAttr10 before placing it between the bracket
            // literals. Building it here makes the field point to the box that is actually
            // rendered.
            @__ctrl6 = this.__BuildControlTextBoxAssignmentAttr10();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(@__ctrl6);
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl(@"
        		          <span style=""font-weight:bold;"">]</span>
        	          "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 100 px suffix text box for row 10. Themed appearance comes from the skin,
        /// and the width set after it takes precedence.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAssignmentSuffix10() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxAssignmentSuffix10 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix10";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the row-choice list for assignment row 11. It has the same single-line drop-down
        /// form, a width of 180 px, and a client-only onchange.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxAssignmentRow11() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxAssignmentRow11 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            // The ID keeps the row number. Since the three other row lists call the same client
            // function with themselves as argument, the rendered element is the only way that
            // function can tell the rows apart.
            @__ctrl.ID = "ListBoxAssignmentRow11";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "onCallbackEBCPListBoxAssignmentRow(this)");
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the attribute list for assignment row 11, with client onchange, AutoPostBack and
        /// the shared server handler.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxAssignmentAttr11() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxAssignmentAttr11 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr11";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "onCallbackEBCPListBoxAssignmentAttribut(this)");
            @__ctrl.AutoPostBack = true;
            // A handler is attached on every request, because the control is rebuilt each time and
            // the subscription does not survive between requests.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 120 px attribute text box for row 11. It is added only to div_assignment11.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAssignmentAttr11() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxAssignmentAttr11 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr11";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the hidden floating div for row 11, which wraps its attribute text box in bold
        /// brackets.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldiv_assignment11() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_assignment11 = @__ctrl;
            @__ctrl.ID = "div_assignment11";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position:absolute;Z-INDEX:999;display:none");
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl(@"
        		          <span style=""font-weight:bold;"">[</span>
        		          "));
            global::System.Web.UI.WebControls.TextBox @__ctrl11;
            // Building the box here stores it in TextBoxAssignmentAttr11 and makes it the second
            // of the div's three children, between the two literals.
            @__ctrl11 = this.__BuildControlTextBoxAssignmentAttr11();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(@__ctrl11);
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl(@"
        		          <span style=""font-weight:bold;"">]</span>
        	          "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 100 px suffix text box for row 11.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAssignmentSuffix11() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxAssignmentSuffix11 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix11";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the row-choice list for assignment row 12. It is configured like the row 9 to 11
        /// lists.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxAssignmentRow12() {
            // As in each builder, the control is declared and created first, and only then
            // published through the page field.
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxAssignmentRow12 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow12";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "onCallbackEBCPListBoxAssignmentRow(this)");
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the attribute list for assignment row 12. It is the last of the four that post
        /// back to ListBoxAssignmentAttribut_SelectedIndexChanged.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxAssignmentAttr12() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxAssignmentAttr12 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr12";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "onCallbackEBCPListBoxAssignmentAttribut(this)");
            // AutoPostBack and the handler subscription are set together. Removing one leaves
            // either a postback with no server reaction or a handler that fires late.
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 120 px attribute text box for row 12. It is nested in div_assignment12.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAssignmentAttr12() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxAssignmentAttr12 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr12";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the hidden floating div for row 12 with the same absolute, z-index 999,
        /// display:none style used for rows 9 to 11.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldiv_assignment12() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_assignment12 = @__ctrl;
            @__ctrl.ID = "div_assignment12";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position:absolute;Z-INDEX:999;display:none");
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl(@"
        		          <span style=""font-weight:bold;"">[</span>
        		          "));
            global::System.Web.UI.WebControls.TextBox @__ctrl16;
            // The row 12 attribute box is built and stored here, then placed between the bracket
            // literals.
            @__ctrl16 = this.__BuildControlTextBoxAssignmentAttr12();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(@__ctrl16);
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl(@"
        		          <span style=""font-weight:bold;"">]</span>
        	          "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 100 px suffix text box for row 12. It is the last of the per-row builders.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAssignmentSuffix12() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxAssignmentSuffix12 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix12";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "Ignore empty values" option.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxIgnoreEmptyValue() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.CheckBox();
            this.CheckBoxIgnoreEmptyValue = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxIgnoreEmptyValue";
            @__ctrl.Text = "Ignore empty values";
            // The box starts checked on the first request. On a postback the posted form data
            // replaces this default, so a box the user cleared stays cleared.
            @__ctrl.Checked = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "Delete node if last row item is empty" option. Checked is not set here, so
        /// it starts unchecked.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxDeleteNode() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.CheckBox();
            this.CheckBoxDeleteNode = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxDeleteNode";
            @__ctrl.Text = "Delete node if last row item is empty ";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a 200 px single-line drop-down that goes with the delete-node option. It calls
        /// onCallbackEBCPListBoxDeleteNode in the browser and does not post back, so no server
        /// event is attached.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxDeleteNode() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxDeleteNode = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxDeleteNode";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "onCallbackEBCPListBoxDeleteNode(this)");
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a 200 px text box whose width matches the delete-node list above it. It has no
        /// events, and its text reaches the server only as posted data.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDeleteNode() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxDeleteNode = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxDeleteNode";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the first cell of the validation row, which holds a warning icon. No field
        /// refers to it, so server code can reach it only through the row's Cells collection.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control1() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl(@"
	    				  <img src=""/images/exclamation16.png"" />
	    				  "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the Literal that holds validation text. A Literal renders its Text with no
        /// wrapping element. It starts empty, so the message box is blank until Text is assigned.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Literal @__BuildControlLiteralValidation() {
            global::System.Web.UI.WebControls.Literal @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.Literal();
            this.LiteralValidation = @__ctrl;
            @__ctrl.ID = "LiteralValidation";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the second validation cell. This cell has a bordered yellow box of fixed height
        /// 60 px with scrolling, so long validation output scrolls inside the box instead of
        /// stretching the row.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control2() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl(@"
	    				  <div style=""border:solid 1px gray;background-color:#FFFFAF;height:60px;overflow:scroll;padding:4px;"">
							"));
            global::System.Web.UI.WebControls.Literal @__ctrl5;
            // The Literal sits between the literal that opens the div and the one that closes it,
            // so its text renders inside the scrolling box.
            @__ctrl5 = this.__BuildControlLiteralValidation();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(@__ctrl5);
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl(@" 
						</div>
					"));
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private void @__BuildControltr_validationCells(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = this.__BuildControl__control1();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl3;
            @__ctrl3 = this.__BuildControl__control2();
            @__ctrl.Add(@__ctrl3);
        }
        
        /// <summary>
        /// Creates the validation table row, which renders with display:none so it stays out of
        /// view until its style is changed. The tr_validation field gives server code access to
        /// that style.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_validation() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            this.tr_validation = @__ctrl;
            @__ctrl.ID = "tr_validation";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none;");
            // The cells are added after the ID and style are set. The row is returned with both
            // cells in place, ready for its caller to attach.
            this.__BuildControltr_validationCells(@__ctrl.Cells);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates Button1, an instance of the usercontrols_button_ascx user control, and stores it
        /// in the Button1 field.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButton1() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.Button1 = @__ctrl;
            // InitializeAsUserControl ties the new instance to this page and builds its contents.
            // It runs before the ID, text, size and click handler are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            // The properties after the ID are set through a cast to UserControls_Button. Width 105
            // and Height 30 are plain integers of that type, not Unit values.
            @__ctrl.ID = "Button1";
            ((global::UserControls_Button)(@__ctrl)).Text = "<< Zur√ºck";
            ((global::UserControls_Button)(@__ctrl)).Width = 105;
            ((global::UserControls_Button)(@__ctrl)).Height = 30;
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.ButtonPrevClicked);
            // Before returning, the Click event is connected to ButtonPrevClicked on this page.
            // Clicking the button therefore runs that method on the postback.
            return @__ctrl;
        }
    }
}
#pragma warning restore 1591
