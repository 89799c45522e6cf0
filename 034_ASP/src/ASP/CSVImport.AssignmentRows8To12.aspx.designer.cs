namespace ASP {
    
    
    public partial class panels_computer_assistants_importexport_csvimport_aspx : global::Panels_Computer_Assistants_ImportExport_CSVImport, System.Web.IHttpHandler {

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow8() {
            System.Web.UI.WebControls.ListBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox)))) : new System.Web.UI.WebControls.ListBox();
            
            #line 59 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.ListBoxAssignmentRow8 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow8";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr8() {
            System.Web.UI.WebControls.ListBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox)))) : new System.Web.UI.WebControls.ListBox();
            
            #line 60 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.ListBoxAssignmentAttr8 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr8";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr8() {
            System.Web.UI.WebControls.TextBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox)))) : new System.Web.UI.WebControls.TextBox();
            
            #line 66 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.TextBoxAssignmentAttr8 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr8";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment8() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 69 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.div_assignment8 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "div_assignment8";
            @__ctrl.Attributes.Add("style", "float:left;display:none");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 70 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        &nbsp;"));
            
            #line default
            #line hidden
            
            #line 71 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            global::System.Web.UI.WebControls.TextBox __ctrl1 = this.__BuildControlTextBoxAssignmentAttr8();
            
            #line default
            #line hidden
            
            #line 71 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(__ctrl1);
            
            #line default
            #line hidden
            
            #line 72 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.Label __BuildControl__control31() {
            System.Web.UI.WebControls.Label @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)))) : new System.Web.UI.WebControls.Label();
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 78 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.Label __BuildControl__control32() {
            System.Web.UI.WebControls.Label @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)))) : new System.Web.UI.WebControls.Label();
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 79 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__ctrl.Text = ":";
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix8() {
            System.Web.UI.WebControls.TextBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox)))) : new System.Web.UI.WebControls.TextBox();
            
            #line 81 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.TextBoxAssignmentSuffix8 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix8";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow9() {
            System.Web.UI.WebControls.ListBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox)))) : new System.Web.UI.WebControls.ListBox();
            
            #line 86 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.ListBoxAssignmentRow9 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow9";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr9() {
            System.Web.UI.WebControls.ListBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox)))) : new System.Web.UI.WebControls.ListBox();
            
            #line 87 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.ListBoxAssignmentAttr9 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr9";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr9() {
            System.Web.UI.WebControls.TextBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox)))) : new System.Web.UI.WebControls.TextBox();
            
            #line 93 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.TextBoxAssignmentAttr9 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr9";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment9() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 96 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.div_assignment9 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "div_assignment9";
            @__ctrl.Attributes.Add("style", "float:left;display:none");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 97 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        &nbsp;"));
            
            #line default
            #line hidden
            
            #line 98 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            global::System.Web.UI.WebControls.TextBox __ctrl1 = this.__BuildControlTextBoxAssignmentAttr9();
            
            #line default
            #line hidden
            
            #line 98 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(__ctrl1);
            
            #line default
            #line hidden
            
            #line 99 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.Label __BuildControl__control33() {
            System.Web.UI.WebControls.Label @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)))) : new System.Web.UI.WebControls.Label();
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 105 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.Label __BuildControl__control34() {
            System.Web.UI.WebControls.Label @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)))) : new System.Web.UI.WebControls.Label();
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 106 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__ctrl.Text = ":";
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix9() {
            System.Web.UI.WebControls.TextBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox)))) : new System.Web.UI.WebControls.TextBox();
            
            #line 108 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.TextBoxAssignmentSuffix9 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix9";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow10() {
            System.Web.UI.WebControls.ListBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox)))) : new System.Web.UI.WebControls.ListBox();
            
            #line 113 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.ListBoxAssignmentRow10 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow10";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr10() {
            System.Web.UI.WebControls.ListBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox)))) : new System.Web.UI.WebControls.ListBox();
            
            #line 114 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.ListBoxAssignmentAttr10 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr10";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr10() {
            System.Web.UI.WebControls.TextBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox)))) : new System.Web.UI.WebControls.TextBox();
            
            #line 120 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.TextBoxAssignmentAttr10 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr10";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment10() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 123 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.div_assignment10 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "div_assignment10";
            @__ctrl.Attributes.Add("style", "float:left;display:none");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 124 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        &nbsp;"));
            
            #line default
            #line hidden
            
            #line 125 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            global::System.Web.UI.WebControls.TextBox __ctrl1 = this.__BuildControlTextBoxAssignmentAttr10();
            
            #line default
            #line hidden
            
            #line 125 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(__ctrl1);
            
            #line default
            #line hidden
            
            #line 126 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.Label __BuildControl__control35() {
            System.Web.UI.WebControls.Label @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)))) : new System.Web.UI.WebControls.Label();
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 132 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.Label __BuildControl__control36() {
            System.Web.UI.WebControls.Label @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)))) : new System.Web.UI.WebControls.Label();
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 133 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__ctrl.Text = ":";
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix10() {
            System.Web.UI.WebControls.TextBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox)))) : new System.Web.UI.WebControls.TextBox();
            
            #line 135 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.TextBoxAssignmentSuffix10 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix10";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow11() {
            System.Web.UI.WebControls.ListBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox)))) : new System.Web.UI.WebControls.ListBox();
            
            #line 140 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.ListBoxAssignmentRow11 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow11";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr11() {
            System.Web.UI.WebControls.ListBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox)))) : new System.Web.UI.WebControls.ListBox();
            
            #line 141 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.ListBoxAssignmentAttr11 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr11";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr11() {
            System.Web.UI.WebControls.TextBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox)))) : new System.Web.UI.WebControls.TextBox();
            
            #line 147 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.TextBoxAssignmentAttr11 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr11";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment11() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 150 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.div_assignment11 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "div_assignment11";
            @__ctrl.Attributes.Add("style", "float:left;display:none");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 151 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        &nbsp;"));
            
            #line default
            #line hidden
            
            #line 152 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            global::System.Web.UI.WebControls.TextBox __ctrl1 = this.__BuildControlTextBoxAssignmentAttr11();
            
            #line default
            #line hidden
            
            #line 152 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(__ctrl1);
            
            #line default
            #line hidden
            
            #line 153 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.Label __BuildControl__control37() {
            System.Web.UI.WebControls.Label @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)))) : new System.Web.UI.WebControls.Label();
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 159 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.Label __BuildControl__control38() {
            System.Web.UI.WebControls.Label @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)))) : new System.Web.UI.WebControls.Label();
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 160 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__ctrl.Text = ":";
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix11() {
            System.Web.UI.WebControls.TextBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox)))) : new System.Web.UI.WebControls.TextBox();
            
            #line 162 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.TextBoxAssignmentSuffix11 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix11";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentRow12() {
            System.Web.UI.WebControls.ListBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox)))) : new System.Web.UI.WebControls.ListBox();
            
            #line 167 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.ListBoxAssignmentRow12 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentRow12";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAssignmentAttr12() {
            System.Web.UI.WebControls.ListBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox)))) : new System.Web.UI.WebControls.ListBox();
            
            #line 168 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.ListBoxAssignmentAttr12 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxAssignmentAttr12";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxAssignmentAttribut_SelectedIndexChanged);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentAttr12() {
            System.Web.UI.WebControls.TextBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox)))) : new System.Web.UI.WebControls.TextBox();
            
            #line 174 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.TextBoxAssignmentAttr12 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentAttr12";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControldiv_assignment12() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 177 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.div_assignment12 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ID = "div_assignment12";
            @__ctrl.Attributes.Add("style", "float:left;display:none");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 178 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        &nbsp;"));
            
            #line default
            #line hidden
            
            #line 179 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            global::System.Web.UI.WebControls.TextBox __ctrl1 = this.__BuildControlTextBoxAssignmentAttr12();
            
            #line default
            #line hidden
            
            #line 179 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(__ctrl1);
            
            #line default
            #line hidden
            
            #line 180 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.Label __BuildControl__control39() {
            System.Web.UI.WebControls.Label @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)))) : new System.Web.UI.WebControls.Label();
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 186 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SUFFIX"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.Label __BuildControl__control40() {
            System.Web.UI.WebControls.Label @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)))) : new System.Web.UI.WebControls.Label();
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 187 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            @__ctrl.Text = ":";
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAssignmentSuffix12() {
            System.Web.UI.WebControls.TextBox @__ctrl = (System.Web.HttpRuntime.WebObjectActivator != null) ? ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox)))) : new System.Web.UI.WebControls.TextBox();
            
            #line 189 "Panels\Computer\Assistants\ImportExport\CSVImport.aspx"
            this.TextBoxAssignmentSuffix12 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAssignmentSuffix12";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
    }
}
