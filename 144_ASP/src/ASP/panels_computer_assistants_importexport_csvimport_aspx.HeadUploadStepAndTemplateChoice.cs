/*
 * Builds the control tree for a CSV import page: a head with a title and stylesheets, a first step
 * with a file upload form, and the filter, node and template-choice controls. Most builders store
 * their control in a page member so the base page's handlers can read and change it. The
 * constructor fills three static fields once per application domain: the page's string resource
 * and its file-dependency list. __RenderHead later writes a slice of that resource. Builders nest:
 * __BuildControlHead calls the title and stylesheet builders, and __BuildControlcontent calls
 * __BuildControldiv_step1, which calls the upload, label, validator, checkbox and button builders
 * in render order.
 */
namespace ASP {

    public partial class panels_computer_assistants_importexport_csvimport_aspx : global::Panels_Computer_Assistants_ImportExport_CSVImport, System.Web.IHttpHandler {

        /// <summary>
        /// Set to true only after both other static fields are filled, so later instances skip the
        /// setup. A throw before that point leaves it false, and the next construction runs the
        /// setup again.
        /// </summary>
        private static bool @__initialized;

        /// <summary>
        /// Holds the page's string resource, read once and shared by every instance. __RenderHead
        /// writes a byte range of it through WriteUTF8ResourceString.
        /// </summary>
        private static object @__stringResource;

        /// <summary>
        /// Wrapped form of the four dependency paths listed in the constructor, shared by all
        /// instances of the page.
        /// </summary>
        private static object @__fileDependencies;

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_importexport_csvimport_aspx() {
            // Assigned before the static check, so every instance gets its virtual path and not
            // only the first one.
            this.AppRelativeVirtualPath = "~/Panels/Computer_Assistants/ImportExport/CSVImport.aspx";
            if ((panels_computer_assistants_importexport_csvimport_aspx.@__initialized == false)) {
                panels_computer_assistants_importexport_csvimport_aspx.@__stringResource = this.ReadStringResource();
                // The array is sized 4 to match the four paths written into it. Adding a path
                // means raising the size too, or the new index throws IndexOutOfRangeException.
                string[] ExternalFileDependencies = new string[4];
                ExternalFileDependencies[0] = "/Panels/Computer_Assistants/ImportExport/CSVImport.aspx";
                ExternalFileDependencies[1] = "/Panels/Computer_Assistants/ImportExport/CSVImport.aspx.cs";
                ExternalFileDependencies[2] = "/UserControls/MasterCmsTemplate_StandardBricksMinimal.ascx";
                ExternalFileDependencies[3] = "/BricksAndStyle/StyleSheets/StyleSheetBricks_Minimalistic.css";
                // Records the page markup, its code file, the master template control and the
                // minimal stylesheet as the files this page depends on.
                panels_computer_assistants_importexport_csvimport_aspx.@__fileDependencies = this.GetWrappedFileDependencies(ExternalFileDependencies);
                panels_computer_assistants_importexport_csvimport_aspx.@__initialized = true;
            }
        }

        /// <summary>
        /// Builds the head's title with one literal text child. It is not kept in a member, so
        /// other code reaches it only as index 0 of the head's Controls.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControlHeadTitle() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("Computer Assistants CSV Import"));
            return @__ctrl;
        }

        /// <summary>
        /// Stores the link in AltaVioStyleSheet before setting its ID and attributes. rel and type
        /// are set as plain attributes through IAttributeAccessor, while Href is a typed property.
        /// The path is root-absolute, so it does not move with the application's virtual directory.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlAltaVioStyleSheet() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            this.AltaVioStyleSheet = @__ctrl;
            @__ctrl.ID = "AltaVioStyleSheet";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "/BricksAndStyle/StyleSheets/StyleSheetBricks_Minimalistic.css";
            return @__ctrl;
        }

        /// <summary>
        /// Adds the title first and the stylesheet link second, then hands child rendering to
        /// __RenderHead. __RenderHead reads the children by exactly that index order.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControlHead() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl1 = this.@__BuildControlHeadTitle();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl2 = this.@__BuildControlAltaVioStyleSheet();
            @__parser.AddParsedSubObject(@__ctrl2);
            // With this delegate set, the head's children are written by __RenderHead instead of
            // the default child walk. They still stay in Controls for the page lifecycle.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderHead));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__RenderHead(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            // Index 0 is the title and index 1 is the AltaVioStyleSheet link, as added in
            // __BuildControlHead. If a child is inserted before them, these indexes point at the
            // wrong controls.
            parameterContainer.Controls[0].RenderControl(__w);
            // After the two built children, the rest of the head is written as raw markup, not as
            // controls.
            parameterContainer.Controls[1].RenderControl(__w);
            // This href is written literally without ResolveUrl, so it stays root-absolute. The
            // string ends inside an open href attribute, which the next two writes complete.
            __w.Write("\r\n                <link rel=\"stylesheet\" type=\"text/css\" href=\"" +
                    "/BricksAndStyle/StyleSheets/StyleSheetBricks_Advanced_CmsEditorForm.css\"/>\r\n" +
                    "                <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            // ResolveUrl maps the "~/" path to the application's virtual directory. For example,
            // an application at "/cms" gives
            // "/cms/jQueryThemes/jQueryThemeCmsEditor/jquery-ui-1.8.18.custom.css".
            __w.Write(this.Page.ResolveUrl("~/jQueryThemes/jQueryThemeCmsEditor/jquery-ui-1.8.18.custom.css"));
            // Writes 553 bytes from offset 0 of the string resource loaded in the constructor.
            // These bytes follow straight after the resolved URL.
            this.WriteUTF8ResourceString(__w, 0, 553, false);
        }

        /// <summary>
        /// Creates the page's ScriptManager and stores it in MainScriptManager. ASP.NET allows only
        /// one ScriptManager per page.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
            System.Web.UI.ScriptManager @__ctrl;
            @__ctrl = new System.Web.UI.ScriptManager();
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            return @__ctrl;
        }
        
        /// <summary>
        /// A hidden field renders as a hidden form input whose value comes back on each postback,
        /// so CurrentStep keeps its value between requests.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlCurrentStep() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.CurrentStep = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "CurrentStep";
            return @__ctrl;
        }
        
        /// <summary>
        /// Like CurrentStep, CSVFileName keeps its value across postbacks as a hidden form input.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlCSVFileName() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.CSVFileName = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "CSVFileName";
            return @__ctrl;
        }
        
        /// <summary>
        /// Renders a &lt;title&gt; element with ID "title" holding "CSV Import", with the
        /// surrounding whitespace emitted as is. It is a separate control from the HtmlTitle built
        /// for the head.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControltitle() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("title");
            this.title = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "title";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            CSV Import
        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// ApplyStyleSheetSkin runs before ID and Width, so the theme's stylesheet skin is applied
        /// first and the values set afterwards override it. Every skinned builder below uses the
        /// same order.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.FileUpload @__BuildControlFileUpload() {
            System.Web.UI.WebControls.FileUpload @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.FileUpload();
            this.FileUpload = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            // The validator finds this control through the ID "FileUpload". Renaming one without
            // the other makes ASP.NET throw when it cannot find the control to validate.
            @__ctrl.ID = "FileUpload";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// div_step1 wraps this label in &lt;i&gt; and &lt;/i&gt; literals, so its text renders in
        /// italics beside the upload box.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelUpload() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            this.LabelUpload = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "LabelUpload";
            @__ctrl.Text = "The uploaded CSV file will be replace the existing file after import.";
            return @__ctrl;
        }
        
        /// <summary>
        /// FileUpload validates on its FileName. RegularExpressionValidator needs the match to
        /// cover the whole value, so "report.csv" and "report.Csv" pass. "notes.csv.bak" fails
        /// because the first match, "notes.csv", is shorter than the value. An empty value passes,
        /// so a post with no file chosen is not stopped by this validator.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.RegularExpressionValidator @__BuildControlRegularExpressionValidator1() {
            System.Web.UI.WebControls.RegularExpressionValidator @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.RegularExpressionValidator();
            this.RegularExpressionValidator1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "RegularExpressionValidator1";
            @__ctrl.ErrorMessage = "The uploaded file must be in CSV format (ends with \".csv\" as file extension)";
            @__ctrl.ValidationExpression = "(.*?)\\.(csv|CSV|Csv|CSV|csV|cSV|cSv)";
            @__ctrl.ControlToValidate = "FileUpload";
            return @__ctrl;
        }
        
        /// <summary>
        /// Starts checked on first render. On postbacks the posted checkbox state replaces this
        /// default.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxHasHeaderRow() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.CheckBoxHasHeaderRow = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "CheckBoxHasHeaderRow";
            @__ctrl.Text = "First row contains heade names.";
            @__ctrl.Checked = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// InitializeAsUserControl ties the button control to the page before its properties are
        /// set. CausesValidation = false lets Previous post back even when the file name fails the
        /// CSV check.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::usercontrols_button_ascx @__BuildControlButtonStep1Prev() {
            global::usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::usercontrols_button_ascx();
            this.ButtonStep1Prev = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonStep1Prev";
            ((global::UserControls_Button)(@__ctrl)).Text = "Previous";
            ((global::UserControls_Button)(@__ctrl)).Width = 105;
            ((global::UserControls_Button)(@__ctrl)).Height = 30;
            ((global::UserControls_Button)(@__ctrl)).CausesValidation = false;
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.ButtonPrevClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Next does not set CausesValidation, so it keeps the button control's own default. Its
        /// click runs ButtonStep1NextClicked.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::usercontrols_button_ascx @__BuildControlButtonStep1Next() {
            global::usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::usercontrols_button_ascx();
            this.ButtonStep1Next = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonStep1Next";
            ((global::UserControls_Button)(@__ctrl)).Text = "Next";
            ((global::UserControls_Button)(@__ctrl)).Width = 105;
            ((global::UserControls_Button)(@__ctrl)).Height = 30;
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.ButtonStep1NextClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds literals and controls in the order they render: prompt text, FileUpload, the italic
        /// label, the validator, a line break, the header-row checkbox, another break, then
        /// Previous and Next separated by two non-breaking spaces.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldiv_step1() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.div_step1 = @__ctrl;
            @__ctrl.ID = "div_step1";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            Select a CSV file\r\n            "));
            System.Web.UI.WebControls.FileUpload @__ctrl1 = this.@__BuildControlFileUpload();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <i>\r\n              "));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControlLabelUpload();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </i>\r\n            "));
            System.Web.UI.WebControls.RegularExpressionValidator @__ctrl3 = this.@__BuildControlRegularExpressionValidator1();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <br />\r\n            "));
            System.Web.UI.WebControls.CheckBox @__ctrl4 = this.@__BuildControlCheckBoxHasHeaderRow();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <br />\r\n          "));
            global::usercontrols_button_ascx @__ctrl5 = this.@__BuildControlButtonStep1Prev();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n          &nbsp; &nbsp;\r\n          "));
            global::usercontrols_button_ascx @__ctrl6 = this.@__BuildControlButtonStep1Next();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Renders an element with the tag name "content" whose only control child is the step-one
        /// div, between whitespace literals.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlcontent() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("content");
            this.content = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "content";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControldiv_step1();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// LiteralData starts with no text, so it renders nothing until its Text is set.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal @__BuildControlLiteralData() {
            System.Web.UI.WebControls.Literal @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Literal();
            this.LiteralData = @__ctrl;
            @__ctrl.ID = "LiteralData";
            return @__ctrl;
        }
        
        /// <summary>
        /// Checked is not set, so this checkbox starts unchecked, unlike the header-row and
        /// create-node checkboxes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxFilter() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.CheckBoxFilter = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "CheckBoxFilter";
            @__ctrl.Text = "Use a filter for the import.";
            return @__ctrl;
        }
        
        /// <summary>
        /// Rows = 1 with single selection renders a one-row select box. BackupSelection is a plain
        /// string attribute added through IAttributeAccessor and written into the markup; it does
        /// not change SelectedIndex.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxFilterColumn() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxFilterColumn = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "ListBoxFilterColumn";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("BackupSelection", "-1");
            return @__ctrl;
        }
        
        /// <summary>
        /// Free-text box, 200 pixels wide, matching the filter column list beside it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxFilterText() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxFilterText = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "TextBoxFilterText";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Same shape as ListBoxFilterColumn and without AutoPostBack, so a new selection reaches
        /// the server only when another control posts the form.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxNodeName() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxNodeName = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "ListBoxNodeName";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("BackupSelection", "-1");
            return @__ctrl;
        }
        
        /// <summary>
        /// Starts checked, so node creation is on unless the user clears it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxCreateNodeIfNotExist() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.CheckBoxCreateNodeIfNotExist = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "CheckBoxCreateNodeIfNotExist";
            @__ctrl.Text = "If the node alias name does not exist, create it.";
            @__ctrl.Checked = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// SetAttribute stores "Checked" = "False" only as a plain attribute string. The box's
        /// actual state comes from the Checked property set afterwards, which starts it unchecked.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxIfExistOverwrite() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.CheckBoxIfExistOverwrite = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "CheckBoxIfExistOverwrite";
            @__ctrl.Text = "If the content exists for the node, overwrite it. (other wise its only added as variant)";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Checked", "False");
            @__ctrl.Checked = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Both template radio buttons share GroupName "ChooseTemplate", so only one can be
        /// selected, and this one starts selected. AutoPostBack posts the form as soon as the
        /// choice changes. Both buttons raise RadioButtonTemplate_CheckedChanged, with the changed
        /// button as sender.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.RadioButton @__BuildControlRadioButtonStandardTemplate() {
            System.Web.UI.WebControls.RadioButton @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.RadioButton();
            this.RadioButtonStandardTemplate = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "RadioButtonStandardTemplate";
            @__ctrl.Checked = true;
            @__ctrl.GroupName = "ChooseTemplate";
            @__ctrl.Text = "Standard Template";
            @__ctrl.AutoPostBack = true;
            @__ctrl.CheckedChanged += new System.EventHandler(this.RadioButtonTemplate_CheckedChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// AutoPostBack makes a new selection post the form at once, and
        /// ListBoxStandardTemplate_SelectedIndexChanged then runs during the postback's event
        /// phase.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxStandardTemplate() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxStandardTemplate = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "ListBoxStandardTemplate";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("BackupSelection", "-1");
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxStandardTemplate_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Second member of the "ChooseTemplate" group. Checked is not set, so it starts cleared
        /// while the standard template button is selected.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.RadioButton @__BuildControlRadioButtonConditionalTemplate() {
            System.Web.UI.WebControls.RadioButton @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.RadioButton();
            this.RadioButtonConditionalTemplate = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "RadioButtonConditionalTemplate";
            @__ctrl.GroupName = "ChooseTemplate";
            @__ctrl.Text = "Template depending on a value for a field";
            @__ctrl.AutoPostBack = true;
            @__ctrl.CheckedChanged += new System.EventHandler(this.RadioButtonTemplate_CheckedChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// One-row, single-select list like the other column lists, without AutoPostBack.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxConditionalColumn() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxConditionalColumn = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "ListBoxConditionalColumn";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("BackupSelection", "-1");
            return @__ctrl;
        }
        
        /// <summary>
        /// At 120 pixels, this text box is narrower than the 200-pixel filter text box.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxCondition1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxCondition1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "TextBoxCondition1";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// A 160-pixel list that posts back on every selection change and runs
        /// ListBoxConditionCategory_SelectedIndexChanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxConditionCategory1() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxConditionCategory1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            @__ctrl.ID = "ListBoxConditionCategory1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("BackupSelection", "-1");
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionCategory_SelectedIndexChanged);
            return @__ctrl;
        }
    }
}
