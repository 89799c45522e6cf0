/*
 * Builds part of the CSV import page's control tree: check boxes for the import options, a one-row
 * list and a text box for choosing a node to delete, their labels, a hidden validation row and the
 * Back and Import buttons. Each builder gets a control instance, stores it in the matching page
 * field when there is one, applies the skin, then sets its ID, size and resource text. The
 * validation row is built from the inside out, with each child created before it is added to its
 * parent. The two buttons send their Click events to page handler methods. Warning 1591 about
 * missing XML comments on public members is switched off for this file and restored at its end.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_importexport_csvimport_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public partial class panels_computer_assistants_importexport_csvimport_aspx : Panels_Computer_Assistants_ImportExport_CSVImport, System.Web.IHttpHandler {
        /// <summary>
        /// Builds the check box for ignoring empty values and returns it to the caller, which
        /// places it in the page tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxIgnoreEmptyValue() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            // When the runtime has an object activator, the control comes from that service
            // provider, otherwise from a plain constructor. The cast result is used directly, so
            // an installed activator must return a CheckBox instance for this type.
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                @__ctrl = (global::System.Web.UI.WebControls.CheckBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.CheckBox();
            }
            
            #line 38 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            // The page field is set before any property, so the page's own code and this builder
            // work on the same instance.
            this.CheckBoxIgnoreEmptyValue = @__ctrl;
            
            #line default
            #line hidden
            // The page's style sheet theme is applied first, so the ID, Checked and Text values
            // set below take precedence over any skin values.
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxIgnoreEmptyValue";
            // The box starts checked when the page is built; on a postback, the posted form state
            // decides its final value.
            @__ctrl.Checked = true;
            
            #line 41 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            // The label text comes from the global resource file "Resource" and is converted using
            // the current UI culture, so it follows the request's language.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "MSG_CHOICE_INOGRE_EMPTY_VALUES"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a caption label for the delete-node options. It gets no ID and no page field, so
        /// code can reach it only through the control tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control41() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 44 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "DELETE_NODE"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first delete-node option. Checked is not set here, so the box starts
        /// unchecked, unlike the ignore-empty-values box.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxDeleteNode() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                @__ctrl = (global::System.Web.UI.WebControls.CheckBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.CheckBox();
            }
            
            #line 48 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            this.CheckBoxDeleteNode = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxDeleteNode";
            
            #line 49 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CSV_IMPORT_MSG_NODE_DELETE_OPTION_1"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the list used to pick a node to delete. No items are added here, so the list is
        /// empty until other code fills it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxDeleteNode() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                @__ctrl = (global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            
            #line 52 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            this.ListBoxDeleteNode = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxDeleteNode";
            // One visible row with single selection makes the list box behave like a compact
            // drop-down of the same 200-pixel width as the text box below.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the label for the second delete-node option. It has no ID and no page field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control42() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 57 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CSV_IMPORT_MSG_NODE_DELETE_OPTION_2"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the text box used for the delete-node options. It is stored in TextBoxDeleteNode
        /// so that its text can be read on postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxDeleteNode() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            
            #line 59 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            this.TextBoxDeleteNode = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxDeleteNode";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the label for the third delete-node option, again with no ID and no field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control43() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 62 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CSV_IMPORT_MSG_NODE_DELETE_OPTION_3"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first cell of the validation row. It holds only a whitespace literal, so it
        /// serves as an empty column next to the message cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control45() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 72 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"

            
            #line default
            #line hidden
            // Adding the literal through IParserAccessor puts it in the cell's content, as if it
            // had been parsed from markup.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal that holds the validation message. It is stored in LiteralValidation,
        /// and its Text is empty until other code sets it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Literal __BuildControlLiteralValidation() {
            global::System.Web.UI.WebControls.Literal @__ctrl;
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Literal)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Literal)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Literal();
            }
            
            #line 77 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            this.LiteralValidation = @__ctrl;
            
            #line default
            #line hidden
            // Only the ID is set here. Literal and the HTML controls in this row get no skin call,
            // unlike the web controls above.
            @__ctrl.ID = "LiteralValidation";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the second validation cell, which wraps the message literal in a red div.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control46() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 75 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
 
            
            #line default
            #line hidden
            // The opening div tag, the literal and the closing tag are added in this order.
            // Changing the order would render the message outside the red div.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div style=\"color:red\">\r\n                        "));
            
            #line 79 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
 
            
            #line default
            #line hidden
            
            #line 80 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            // The literal is built here, while the cell is being filled, so the page field and the
            // cell's child are the same object.
            global::System.Web.UI.WebControls.Literal __ctrl1 = this.__BuildControlLiteralValidation();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(__ctrl1);
            
            #line 80 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
 
            
            #line default
            #line hidden
            // This closes the div opened above. Both pieces of markup are static text, and only
            // the literal between them changes per request.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
            
            #line 83 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
 
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the cell collection of the validation row: the empty cell first, then the message
        /// cell, which gives the left-to-right order on the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control44(global::System.Web.UI.HtmlControls.HtmlTableCellCollection __ctrl) {
            
            #line 70 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
 
            
            #line default
            #line hidden
            
            #line 71 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            // Each cell is built completely before it is added to the collection.
            global::System.Web.UI.HtmlControls.HtmlTableCell __ctrl2 = this.__BuildControl__control45();
            
            #line default
            #line hidden
            __ctrl.Add(__ctrl2);
            
            #line 84 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
 
            
            #line default
            #line hidden
            
            #line 85 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            // The message cell is added after the empty cell, so the red message is in the second
            // column.
            global::System.Web.UI.HtmlControls.HtmlTableCell __ctrl3 = this.__BuildControl__control46();
            
            #line default
            #line hidden
            __ctrl.Add(__ctrl3);
            
            #line 89 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
 
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Builds the validation table row, stores it in tr_validation, and then fills its cells
        /// through the cell-collection builder.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControltr_validation() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                @__ctrl = (global::System.Web.UI.HtmlControls.HtmlTableRow)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlTableRow)));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            }
            
            #line 66 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            this.tr_validation = @__ctrl;
            
            #line default
            #line hidden
            // The row is hidden with an inline display:none style. Other code must change that
            // style to show the validation message to the user.
            @__ctrl.ID = "tr_validation";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            
            #line 67 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
 
            
            #line default
            #line hidden
            
            #line 68 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            // Passing the row's Cells collection lets the cell builder add cells directly to this
            // row.
            this.__BuildControl__control44(@__ctrl.Cells);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Back button from the button user control and stores it in Button1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::usercontrols_button_ascx __BuildControlButton1() {
            global::usercontrols_button_ascx @__ctrl;
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                @__ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_button_ascx();
            }
            
            #line 117 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            // InitializeAsUserControl ties the user control to the current page, and it runs
            // before the ID, size and text are set.
            this.Button1 = @__ctrl;
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button1";
            // Width and Height are set as plain integers on the user control, here 105 and 30.
            @__ctrl.Width = 105;
            @__ctrl.Height = 30;
            
            #line 119 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_BACK"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            // A click on Back runs ButtonPrevClicked on this page. The handler is attached at
            // build time, so it applies on every request.
            @__ctrl.Click += new System.EventHandler(this.ButtonPrevClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Import button in the same way as the Back button and stores it in Button2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::usercontrols_button_ascx __BuildControlButton2() {
            global::usercontrols_button_ascx @__ctrl;
            if (global::System.Web.HttpRuntime.WebObjectActivator != null) {
                @__ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_button_ascx();
            }
            
            #line 121 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            this.Button2 = @__ctrl;
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button2";
            @__ctrl.Width = 105;
            @__ctrl.Height = 30;
            
            #line 123 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_IMPORT"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 123 "Panels/Computer_Assistants/ImportExport/CSVImport.aspx"
            // A click on Import runs ButtonImportClicked. This is the only event hookup in the
            // page that starts the import.
            @__ctrl.Click += new System.EventHandler(this.ButtonImportClicked);
            return @__ctrl;
        }
    }
}

#pragma warning restore 1591
