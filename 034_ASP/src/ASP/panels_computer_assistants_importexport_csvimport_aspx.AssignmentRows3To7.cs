/*
 * Builds the controls for assignment rows 3 through 7 of the CSV import page, which all share one
 * layout. For each row N it makes a one-row list box kept in ListBoxAssignmentRowN and an
 * auto-posting list box kept in ListBoxAssignmentAttrN. It also makes a text box kept in
 * TextBoxAssignmentAttrN, nested inside the hidden div_assignmentN, two unnamed labels showing the
 * SUFFIX resource text and a colon, and a text box kept in TextBoxAssignmentSuffixN. Each builder
 * stores its control in the matching page field before returning it, so a field stays null until
 * its builder has run. The div builder calls the text box builder itself, so
 * TextBoxAssignmentAttrN is set when its div is built.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_importexport_csvimport_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public partial class panels_computer_assistants_importexport_csvimport_aspx : global::Panels_Computer_Assistants_ImportExport_CSVImport, System.Web.IHttpHandler {
        
        /// <summary>
        /// Creates the row-3 list box and stores it in ListBoxAssignmentRow3. It shows one visible
        /// row, allows single selection, is 180px wide and does not post back, so a change reaches
        /// the server only with the next form submit.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow3() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            // When HttpRuntime.WebObjectActivator is set, the control is requested from that
            // service provider, so a registered dependency-injection container can supply it.
            // Otherwise it is constructed directly. Every builder here uses this two-way creation
            // except the div builders.
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            // The page field is code-behind's only handle on this box; until this assignment runs,
            // ListBoxAssignmentRow3 reads as null.
            this.ListBoxAssignmentRow3 = @__ctrl;
            // The stylesheet-theme skin is applied before the explicit settings below, so the skin
            // only supplies defaults, and the ID, Rows, SelectionMode and Width set afterwards win
            // over matching skin values.
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow3";
            // One visible row with single selection renders as a select element of size 1, which
            // browsers show as a drop-down.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // 180D with UnitType.Pixel renders as width:180px. Both list boxes in a row use this
            // width, while the attribute text box is 120px and the suffix text box 100px.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates ListBoxAssignmentAttr3, which matches the row list box in ID pattern, rows,
        /// selection mode and width but also posts back whenever its selection changes.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr3() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxAssignmentAttr3 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr3";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            // With AutoPostBack on, picking an item submits the form at once, and on that postback
            // the page raises SelectedIndexChanged for this box after posted data has been loaded.
            @__ctrl.AutoPostBack = true;
            // The attribute list boxes of rows 3 to 7 all attach this same handler. A handler that
            // needs to know which row changed can tell by its sender, which is the list box that
            // raised the event.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the row-3 attribute text box, 120px wide, and stores it in
        /// TextBoxAssignmentAttr3. In this code it is called only from
        /// __BuildControldiv_assignment3, which places it inside that div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr3() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentAttr3 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr3";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the container for the row-3 attribute text box. Unlike the other builders, it
        /// constructs the HtmlGenericControl with new, never asks WebObjectActivator and applies no
        /// skin.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment3() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_assignment3 = @__ctrl;
            @__ctrl.ID = "div_assignment3";
            // The inline style floats the div left and starts it hidden. display:none only hides
            // it in the browser; the text box inside is still rendered and its value is still
            // posted with the form.
            @__ctrl.Attributes.Add("style", "float:left;display:none");

            // Children added through IParserAccessor render in the order added: a non-breaking
            // space, the text box, then trailing whitespace.
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        &nbsp;"));

            global::System.Web.UI.WebControls.TextBox __ctrl1;
            // Building the text box here is what sets TextBoxAssignmentAttr3, so that field stays
            // null unless this div builder runs.
            __ctrl1 = this.__BuildControlTextBoxAssignmentAttr3();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a row-3 label with no ID and no page field. Code-behind cannot reach it through a
        /// field, and without an ID its span carries no id attribute.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control21() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            // The text comes from the global resource class Resource under key SUFFIX. If the
            // lookup yields null, Convert.ToString turns it into an empty string, so the label
            // renders empty instead of failing.
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the second unnamed row-3 label. Its colon is a fixed literal rather than a
        /// resource, so it is the same in every culture.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control22() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the row-3 suffix text box, 100px wide and the narrowest input in the row, stored
        /// in TextBoxAssignmentSuffix3. No TextMode is set, so it stays a single-line input unless
        /// a skin changes that.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix3() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentSuffix3 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix3";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ListBoxAssignmentRow4 with the same settings as row 3: one visible row, single
        /// selection, 180px and no postback.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow4() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            // Assigning the field before setting properties means ListBoxAssignmentRow4 refers to
            // the very instance that is returned into the control tree.
            this.ListBoxAssignmentRow4 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow4";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ListBoxAssignmentAttr4. It posts back on every selection change and shares one
        /// SelectedIndexChanged handler with the attribute boxes of rows 3, 5, 6 and 7.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr4() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxAssignmentAttr4 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr4";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            // The handler is attached inside the builder, so the subscription exists from the
            // moment the box is created, before any posted data is processed.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxAssignmentAttr4 at 120px. In this code the field is set only when
        /// __BuildControldiv_assignment4 calls this method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr4() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentAttr4 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr4";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds div_assignment4, hidden at first by its inline style. It holds a non-breaking
        /// space, TextBoxAssignmentAttr4 and trailing whitespace, and it is always created with new
        /// rather than through WebObjectActivator.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment4() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_assignment4 = @__ctrl;
            @__ctrl.ID = "div_assignment4";
            @__ctrl.Attributes.Add("style", "float:left;display:none");

            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        &nbsp;"));

            global::System.Web.UI.WebControls.TextBox __ctrl1;
            // The text box is created and stored in its field at this point, in the middle of
            // building the div, and then added as the div's second child.
            __ctrl1 = this.__BuildControlTextBoxAssignmentAttr4();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an unnamed row-4 label showing the SUFFIX resource text. A null resource becomes
        /// an empty string through Convert.ToString.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control23() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an unnamed row-4 label holding a literal colon. With no ID and no field, it can
        /// only be reached by walking the control tree.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control24() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxAssignmentSuffix4 at 100px. Beyond the ID and width, only the stylesheet
        /// skin applied just before can change its defaults.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix4() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentSuffix4 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix4";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ListBoxAssignmentRow5, a one-row, single-select, 180px list box without postback,
        /// so its selection is read only when the form is next submitted.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow5() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxAssignmentRow5 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow5";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ListBoxAssignmentAttr5. A selection change posts back immediately and runs the
        /// shared ListBoxAssignmentAttribut_SelectedIndexChanged handler with this box as sender.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr5() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxAssignmentAttr5 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr5";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxAssignmentAttr5 at 120px. Its only caller here is the row-5 div builder,
        /// so it always ends up nested in div_assignment5.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr5() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentAttr5 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr5";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds div_assignment5 with float:left and display:none. Because the style is a raw
        /// attribute string, the div starts hidden when the page first renders.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment5() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_assignment5 = @__ctrl;
            @__ctrl.ID = "div_assignment5";
            @__ctrl.Attributes.Add("style", "float:left;display:none");

            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        &nbsp;"));

            global::System.Web.UI.WebControls.TextBox __ctrl1;
            // Building the nested text box here sets TextBoxAssignmentAttr5 before the div itself
            // is returned.
            __ctrl1 = this.__BuildControlTextBoxAssignmentAttr5();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an unnamed row-5 label whose text is the SUFFIX entry of the Resource global
        /// resources, converted with the current culture.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control25() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an unnamed row-5 label with a fixed colon that does not depend on resources.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control26() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxAssignmentSuffix5 at 100px, the narrowest width used in the row, with no
        /// further settings beyond its ID.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix5() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentSuffix5 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix5";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ListBoxAssignmentRow6 with one visible row, single selection and a 180px width.
        /// Like every row list box here, it has no change handler and does not post back.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow6() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            // The field is set before the skin and properties are applied, so
            // ListBoxAssignmentRow6 and the returned control are the same object.
            this.ListBoxAssignmentRow6 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow6";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ListBoxAssignmentAttr6 with the same 180px single-row layout. AutoPostBack sends
        /// each selection change to the server, where the shared handler runs.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr6() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxAssignmentAttr6 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr6";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxAssignmentAttr6 at 120px. It is called from __BuildControldiv_assignment6,
        /// so the field is filled as part of building that div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr6() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentAttr6 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr6";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds div_assignment6, a floated div hidden by display:none, wrapping
        /// TextBoxAssignmentAttr6 between a non-breaking space and trailing whitespace.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment6() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_assignment6 = @__ctrl;
            @__ctrl.ID = "div_assignment6";
            // The style is added as a single attribute value; both float:left and display:none
            // take effect from the first render.
            @__ctrl.Attributes.Add("style", "float:left;display:none");

            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        &nbsp;"));

            global::System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxAssignmentAttr6();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an unnamed row-6 label with the SUFFIX resource text. If the resource yields
        /// null, the label shows an empty string.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control27() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an unnamed row-6 label with a literal colon, identical to the colon labels of the
        /// other rows.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control28() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxAssignmentSuffix6, 100px wide, after the stylesheet skin is applied, so
        /// the explicit width wins over any skin width.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix6() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentSuffix6 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix6";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ListBoxAssignmentRow7, the last row list box. It is one-row, single-select and
        /// 180px wide, with no postback.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow7() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxAssignmentRow7 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow7";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ListBoxAssignmentAttr7. It posts back on change and is the fifth list box wired
        /// to the same SelectedIndexChanged handler.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr7() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxAssignmentAttr7 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr7";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxAssignmentAttr7 at 120px. It is reached through
        /// __BuildControldiv_assignment7, which nests it inside the hidden div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr7() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentAttr7 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr7";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds div_assignment7, the last hidden attribute container. It is created with new,
        /// gets no skin and starts with display:none.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment7() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_assignment7 = @__ctrl;
            @__ctrl.ID = "div_assignment7";
            @__ctrl.Attributes.Add("style", "float:left;display:none");

            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        &nbsp;"));

            global::System.Web.UI.WebControls.TextBox __ctrl1;
            // This call both creates the row-7 attribute text box and sets TextBoxAssignmentAttr7,
            // before the box is added as the div's second child.
            __ctrl1 = this.__BuildControlTextBoxAssignmentAttr7();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));

            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an unnamed row-7 label with the SUFFIX resource text, converted to a string with
        /// the current culture.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control29() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an unnamed row-7 label with a fixed colon, reachable only through the control
        /// tree.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control30() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxAssignmentSuffix7, the last control of row 7. It is 100px wide and stored
        /// in its field before the skin and ID are applied.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix7() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider obj = global::System.Web.HttpRuntime.WebObjectActivator;
            if (obj != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAssignmentSuffix7 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix7";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
    }
}

#pragma warning restore 1591
