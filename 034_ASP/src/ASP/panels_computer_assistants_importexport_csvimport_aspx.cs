/*
 * Builds part of the control tree for a CSV import page: a hidden block of eight condition rows,
 * each a text box followed by category, device and condition list boxes, and two assignment rows
 * that combine a row list, an attribute list, a hidden attribute text box and a suffix text box.
 * Every builder except the div builders takes its control from HttpRuntime.WebObjectActivator when
 * one is registered and otherwise constructs it, then applies the page's style sheet skin before
 * setting ID, size and event wiring. The named controls are stored in page fields of the same
 * name, while the labels stay unnamed. The div builders call the row builders and add the results
 * between literal markup, so the order of those calls is the render order. The auto-postback lists
 * send selection changes to three shared handlers, while the text boxes and row lists raise no
 * postback of their own and their values travel with the next one.
 */
#pragma warning disable 1591

namespace ASP {
    using ASP;
    using System;
    using System.Globalization;
    using System.Data.SqlClient;
    using System.Resources;
    using System.Web;
    using System.Security.Authentication.ExtendedProtection;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    using System.Web.Caching;
    
    
    public partial class panels_computer_assistants_importexport_csvimport_aspx : global::Panels_Computer_Assistants_ImportExport_CSVImport, System.Web.IHttpHandler {
        
        #line hidden

        /// <summary>
        /// Builds the last list of the sixth condition row. DebuggerNonUserCode lets the debugger
        /// step over this method under Just My Code. The other list and text box builders below
        /// follow the same steps: obtain the instance, store it in the field, apply the skin, then
        /// set ID, size and wiring.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxCondition6() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            // When an activator is registered it supplies the instance, so a dependency injection
            // container can return a configured or derived ListBox. A result of another type fails
            // the cast with InvalidCastException, and a null result reaches the skin call below as
            // a NullReferenceException.
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                // With no activator the list is constructed directly and starts with default
                // property values.
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            // The field is set before any property, so the page field and the node that is added
            // to the tree are the same instance.
            this.ListBoxCondition6 = @__ctrl;
            // The skin is applied before the explicit settings, so Rows, Width and the other
            // values set below override anything the page's style sheet theme gives this list.
            @__ctrl.ApplyStyleSheetSkin(this);
            // The ID keys this list's view state and posted selection across requests, so renaming
            // it loses the match with state from the previous request.
            @__ctrl.ID = "ListBoxCondition6";
            // With Rows at 1 and single selection the list renders as a select element of size 1,
            // which browsers show as a drop-down.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Unit(200, Pixel) renders as a width of 200px. The condition lists are 200 pixels
            // wide and the category and device lists are 160.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            // AutoPostBack submits the form as soon as the user picks an entry. On that request
            // the server loads the posted value and then raises SelectedIndexChanged.
            @__ctrl.AutoPostBack = true;
            // The condition lists of rows six, seven and eight all attach this handler, so its
            // sender argument is the only thing that tells which row changed.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionTemplate_SelectedIndexChanged);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the text box that starts the seventh condition row. It has no AutoPostBack, so
        /// its text reaches the server only when another control triggers a postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxCondition7() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxCondition7 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxCondition7";
            // 120 pixels, the same width as the eighth condition text box and both assignment
            // attribute text boxes.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the category list of row seven. Its changes post back to
        /// ListBoxConditionCategory_SelectedIndexChanged, which it shares with the category list of
        /// row eight, so that handler can tell the two apart only by its sender.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionCategory7() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionCategory7 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionCategory7";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Category and device lists are 160 pixels wide, narrower than the 200-pixel condition
            // lists beside them.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionCategory_SelectedIndexChanged);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the device list of row seven, the third control in that row after the text box
        /// and the category list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionDevice7() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionDevice7 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionDevice7";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            // Both device lists shown here use the same device handler, so the sender again
            // identifies the row.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionDevice_SelectedIndexChanged);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the last list of row seven. Its size and wiring match ListBoxCondition6, and it
        /// posts back to the same template handler.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxCondition7() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxCondition7 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxCondition7";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionTemplate_SelectedIndexChanged);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the text box that starts the eighth and last condition row. Like row seven's box,
        /// it is 120 pixels wide and has no postback of its own.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxCondition8() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxCondition8 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxCondition8";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the category list of row eight, wired to the same category handler as row seven.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionCategory8() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionCategory8 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionCategory8";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionCategory_SelectedIndexChanged);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the device list of row eight, configured like the device list of row seven.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionDevice8() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionDevice8 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionDevice8";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionDevice_SelectedIndexChanged);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the last list of row eight, the final control that DivConditionalTemplate adds
        /// before it closes its markup.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxCondition8() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxCondition8 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxCondition8";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionTemplate_SelectedIndexChanged);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the hidden conditional block. The outer div is constructed directly instead of
        /// through the activator, stored in DivConditionalTemplate and hidden with an inline style.
        /// Then, in order, literal markup and the controls returned by the builders for rows one to
        /// eight are added to it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivConditionalTemplate() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivConditionalTemplate = @__ctrl;
            @__ctrl.ID = "DivConditionalTemplate";
            // The attribute is written into the tag as given. A display rule hides the block, but
            // it keeps every control inside rendered and submitted with the form.
            @__ctrl.Attributes.Add("style", "display:none");
            // Through IParserAccessor, each AddParsedSubObject call appends to the div's Controls
            // collection, so the call order sets both the collection order and the render order.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The inner div with a 20-pixel left margin opens in this literal and closes in the
            // last one, so the two strings must stay paired if rows are added or removed.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("<div style=\"margin-left:20px\">\r\n\r\n                        "));
            System.Web.UI.WebControls.TextBox __ctrl1;
            // Row one starts here. Each row is a text box, an equals sign, then the category,
            // device and condition lists, and rows two to eight repeat this pattern with their own
            // builders.
            __ctrl1 = this.__BuildControlTextBoxCondition1();
            @__parser.AddParsedSubObject(__ctrl1);
            // This literal puts an equals sign after the row's text box, followed by whitespace
            // before the category list.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" =\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl2;
            __ctrl2 = this.__BuildControlListBoxConditionCategory1();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl3;
            __ctrl3 = this.__BuildControlListBoxConditionDevice1();
            @__parser.AddParsedSubObject(__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl4;
            __ctrl4 = this.__BuildControlListBoxCondition1();
            @__parser.AddParsedSubObject(__ctrl4);
            // Each row ends with a br tag, so the next row starts on a new line.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <br />\r\n\r\n                        "));
            System.Web.UI.WebControls.TextBox __ctrl5;
            __ctrl5 = this.__BuildControlTextBoxCondition2();
            @__parser.AddParsedSubObject(__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" =\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl6;
            __ctrl6 = this.__BuildControlListBoxConditionCategory2();
            @__parser.AddParsedSubObject(__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl7;
            __ctrl7 = this.__BuildControlListBoxConditionDevice2();
            @__parser.AddParsedSubObject(__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl8;
            __ctrl8 = this.__BuildControlListBoxCondition2();
            @__parser.AddParsedSubObject(__ctrl8);
            // Row two starts here. The eight rows differ only in the builders they call.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <br />\r\n\r\n                        "));
            System.Web.UI.WebControls.TextBox __ctrl9;
            __ctrl9 = this.__BuildControlTextBoxCondition3();
            @__parser.AddParsedSubObject(__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" =\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl10;
            __ctrl10 = this.__BuildControlListBoxConditionCategory3();
            @__parser.AddParsedSubObject(__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl11;
            __ctrl11 = this.__BuildControlListBoxConditionDevice3();
            @__parser.AddParsedSubObject(__ctrl11);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl12;
            __ctrl12 = this.__BuildControlListBoxCondition3();
            @__parser.AddParsedSubObject(__ctrl12);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <br />\r\n\r\n                        "));
            System.Web.UI.WebControls.TextBox __ctrl13;
            __ctrl13 = this.__BuildControlTextBoxCondition4();
            @__parser.AddParsedSubObject(__ctrl13);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" =\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl14;
            __ctrl14 = this.__BuildControlListBoxConditionCategory4();
            @__parser.AddParsedSubObject(__ctrl14);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl15;
            __ctrl15 = this.__BuildControlListBoxConditionDevice4();
            @__parser.AddParsedSubObject(__ctrl15);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl16;
            __ctrl16 = this.__BuildControlListBoxCondition4();
            @__parser.AddParsedSubObject(__ctrl16);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <br />\r\n\r\n                        "));
            System.Web.UI.WebControls.TextBox __ctrl17;
            __ctrl17 = this.__BuildControlTextBoxCondition5();
            @__parser.AddParsedSubObject(__ctrl17);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" =\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl18;
            __ctrl18 = this.__BuildControlListBoxConditionCategory5();
            @__parser.AddParsedSubObject(__ctrl18);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl19;
            __ctrl19 = this.__BuildControlListBoxConditionDevice5();
            @__parser.AddParsedSubObject(__ctrl19);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl20;
            __ctrl20 = this.__BuildControlListBoxCondition5();
            @__parser.AddParsedSubObject(__ctrl20);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <br />\r\n\r\n                        "));
            System.Web.UI.WebControls.TextBox __ctrl21;
            __ctrl21 = this.__BuildControlTextBoxCondition6();
            @__parser.AddParsedSubObject(__ctrl21);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" =\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl22;
            __ctrl22 = this.__BuildControlListBoxConditionCategory6();
            @__parser.AddParsedSubObject(__ctrl22);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl23;
            __ctrl23 = this.__BuildControlListBoxConditionDevice6();
            @__parser.AddParsedSubObject(__ctrl23);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl24;
            __ctrl24 = this.__BuildControlListBoxCondition6();
            @__parser.AddParsedSubObject(__ctrl24);
            // Row seven starts here, using the builders defined above in this class.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <br />\r\n\r\n                        "));
            System.Web.UI.WebControls.TextBox __ctrl25;
            __ctrl25 = this.__BuildControlTextBoxCondition7();
            @__parser.AddParsedSubObject(__ctrl25);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" =\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl26;
            __ctrl26 = this.__BuildControlListBoxConditionCategory7();
            @__parser.AddParsedSubObject(__ctrl26);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl27;
            __ctrl27 = this.__BuildControlListBoxConditionDevice7();
            @__parser.AddParsedSubObject(__ctrl27);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl28;
            __ctrl28 = this.__BuildControlListBoxCondition7();
            @__parser.AddParsedSubObject(__ctrl28);
            // After row seven the literal holds extra whitespace, but it renders the same line
            // break as the others.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <br />\r\n                    \r\n                        "));
            System.Web.UI.WebControls.TextBox __ctrl29;
            __ctrl29 = this.__BuildControlTextBoxCondition8();
            @__parser.AddParsedSubObject(__ctrl29);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" =\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl30;
            __ctrl30 = this.__BuildControlListBoxConditionCategory8();
            @__parser.AddParsedSubObject(__ctrl30);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl31;
            __ctrl31 = this.__BuildControlListBoxConditionDevice8();
            @__parser.AddParsedSubObject(__ctrl31);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl32;
            __ctrl32 = this.__BuildControlListBoxCondition8();
            @__parser.AddParsedSubObject(__ctrl32);
            // This closes row eight and the inner margin div. The outer div's closing tag is
            // rendered by the HtmlGenericControl itself.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <br />\r\n                    </div>"));
            // When the outer div is returned, every row field has already been set by its builder.
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds an unnamed label whose text is the ASSIGNMENT entry of the global resource class
        /// Resource, looked up for the current UI culture. With no ID and no field, code can reach
        /// it only through its parent's Controls collection.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControl__control16() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 110 "..\..\Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            // Convert.ToString turns a null resource value into an empty string, so the label then
            // renders with no text. The CultureInfo argument affects only how non-string values
            // are formatted.
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "ASSIGNMENT"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            
            #line hidden
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the row list of the first assignment row. It has no AutoPostBack and no handler,
        /// so its selection only travels with a postback raised by another control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow1() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxAssignmentRow1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // All assignment lists are 180 pixels wide.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the attribute list of the first assignment row. Its changes post back to
        /// ListBoxAssignmentAttribut_SelectedIndexChanged, which it shares with the second
        /// attribute list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr1() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxAssignmentAttr1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the attribute text box that div_assignment1 wraps, so this box is hidden whenever
        /// that div is.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentAttr1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr1";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds a div that floats left and starts hidden, holding a non-breaking space and
        /// TextBoxAssignmentAttr1. Like the condition block, it is constructed directly and stored
        /// in its field before its children are added.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment1() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_assignment1 = @__ctrl;
            @__ctrl.ID = "div_assignment1";
            // float:left keeps the box on the same line as the surrounding assignment controls
            // when the div is shown, and display:none hides it until that style changes.
            @__ctrl.Attributes.Add("style", "float:left;display:none");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The non-breaking entity keeps a visible gap before the text box, which the
            // surrounding whitespace alone would not ensure inside the floated div.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        &nbsp;"));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxAssignmentAttr1();
            @__parser.AddParsedSubObject(__ctrl1);
            // This trailing literal is only whitespace and renders nothing visible.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds an unnamed label for the first suffix, taking its text from the SUFFIX resource
        /// entry in the same way as the ASSIGNMENT label.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControl__control17() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 131 "..\..\Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            // The same null-to-empty rule applies here as in the ASSIGNMENT label.
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            
            #line hidden
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds a colon label with fixed text. The text is not a resource lookup, so it is the
        /// same in every culture.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControl__control18() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the suffix text box of the first assignment row. At 100 pixels it is narrower
        /// than the 120-pixel attribute boxes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentSuffix1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix1";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the row list of the second assignment row, configured like the first: 180 pixels,
        /// a single-row drop-down and no postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow2() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxAssignmentRow2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow2";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the second attribute list. It shares the attribute handler with the first, so
        /// that handler tells the rows apart by its sender.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr2() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxAssignmentAttr2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr2";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            // Only the attribute lists of the assignment rows post back. The row lists and text
            // boxes in these rows do not.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the attribute text box of the second row, the one that div_assignment2 wraps and
        /// hides.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentAttr2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr2";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the second floating, initially hidden div. It mirrors div_assignment1, but it
        /// holds TextBoxAssignmentAttr2 and is stored in div_assignment2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment2() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_assignment2 = @__ctrl;
            @__ctrl.ID = "div_assignment2";
            // Its inline style matches the first assignment div, so showing one div does not show
            // the other.
            @__ctrl.Attributes.Add("style", "float:left;display:none");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        &nbsp;"));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxAssignmentAttr2();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the unnamed SUFFIX label of the second assignment row, resolved from the same
        /// resource key as the first.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControl__control19() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 153 "..\..\Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            
            #line hidden
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the second fixed colon label, which is not localized.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControl__control20() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        #line default
        
        #line hidden

        /// <summary>
        /// Builds the suffix text box of the second assignment row, 100 pixels wide and without
        /// postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentSuffix2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix2";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            // The text box is returned with its field, ID and width already set.
            return @__ctrl;
        }
    }
}

#pragma warning restore 1591
