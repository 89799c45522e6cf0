namespace ASP {
    using System;
    using System.Diagnostics;
    using System.Web;
    using System.Globalization;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    using InterfacesAndClasses;
    
    
    public partial class panels_computer_assistants_importexport_csvimport_aspx : global::Panels_Computer_Assistants_ImportExport_CSVImport, System.Web.IHttpHandler {
        
        /// <summary>
        /// CheckBoxCreateNodeIfNotExist control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxCreateNodeIfNotExist() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.CheckBox)activator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.CheckBox();
            }
            this.CheckBoxCreateNodeIfNotExist = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxCreateNodeIfNotExist";
            @__ctrl.Checked = true;
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CSV_CREATE_NON_EXISTING_NODE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// CheckBoxIfExistOverwrite control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxIfExistOverwrite() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.CheckBox)activator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.CheckBox();
            }
            this.CheckBoxIfExistOverwrite = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxIfExistOverwrite";
            @__ctrl.Attributes["onclick"] = "checkBoxIfExistOverwriteClicked();";
            @__ctrl.Checked = false;
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CSV_OVERWRITE_WITH_TEMPLATE_IF_NODE_EXISTS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// RadioButtonStandardTemplate control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.RadioButton __BuildControlRadioButtonStandardTemplate() {
            System.Web.UI.WebControls.RadioButton @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.RadioButton)activator.GetService(typeof(global::System.Web.UI.WebControls.RadioButton));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.RadioButton();
            }
            this.RadioButtonStandardTemplate = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "RadioButtonStandardTemplate";
            @__ctrl.Checked = true;
            @__ctrl.GroupName = "Template";
            @__ctrl.AutoPostBack = true;
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "DEFAULT_TEMPLATE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.CheckedChanged += new System.EventHandler(this.RadioButtonTemplate_CheckedChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxStandardTemplate control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxStandardTemplate() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxStandardTemplate = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxStandardTemplate";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxStandardTemplate_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// RadioButtonConditionalTemplate control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.RadioButton __BuildControlRadioButtonConditionalTemplate() {
            System.Web.UI.WebControls.RadioButton @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.RadioButton)activator.GetService(typeof(global::System.Web.UI.WebControls.RadioButton));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.RadioButton();
            }
            this.RadioButtonConditionalTemplate = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "RadioButtonConditionalTemplate";
            @__ctrl.GroupName = "Template";
            @__ctrl.AutoPostBack = true;
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CSV_TEMPLATE_DEPENDANT_ON_COLUMN"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.CheckedChanged += new System.EventHandler(this.RadioButtonTemplate_CheckedChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionalColumn control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionalColumn() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionalColumn = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionalColumn";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// TextBoxCondition1 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxCondition1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.TextBox)activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxCondition1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxCondition1";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionCategory1 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionCategory1() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionCategory1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionCategory1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionCategory_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionDevice1 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionDevice1() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionDevice1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionDevice1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionDevice_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxCondition1 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxCondition1() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxCondition1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxCondition1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionTemplate_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// TextBoxCondition2 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxCondition2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.TextBox)activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxCondition2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxCondition2";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionCategory2 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionCategory2() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionCategory2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionCategory2";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionCategory_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionDevice2 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionDevice2() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionDevice2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionDevice2";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionDevice_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxCondition2 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxCondition2() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxCondition2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxCondition2";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionTemplate_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// TextBoxCondition3 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxCondition3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.TextBox)activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxCondition3 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxCondition3";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionCategory3 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionCategory3() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionCategory3 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionCategory3";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionCategory_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionDevice3 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionDevice3() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionDevice3 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionDevice3";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionDevice_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxCondition3 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxCondition3() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxCondition3 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxCondition3";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionTemplate_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// TextBoxCondition4 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxCondition4() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.TextBox)activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxCondition4 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxCondition4";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionCategory4 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionCategory4() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionCategory4 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionCategory4";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionCategory_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionDevice4 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionDevice4() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionDevice4 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionDevice4";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionDevice_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxCondition4 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxCondition4() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxCondition4 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxCondition4";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionTemplate_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// TextBoxCondition5 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxCondition5() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.TextBox)activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxCondition5 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxCondition5";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionCategory5 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionCategory5() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionCategory5 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionCategory5";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionCategory_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionDevice5 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionDevice5() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionDevice5 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionDevice5";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionDevice_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxCondition5 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxCondition5() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxCondition5 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxCondition5";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionTemplate_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// TextBoxCondition6 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxCondition6() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.TextBox)activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxCondition6 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxCondition6";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionCategory6 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionCategory6() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionCategory6 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionCategory6";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionCategory_SelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// ListBoxConditionDevice6 control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxConditionDevice6() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider activator = global::System.Web.HttpRuntime.WebObjectActivator;
            if (activator != null) {
                @__ctrl = (System.Web.UI.WebControls.ListBox)activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox));
            } else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxConditionDevice6 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxConditionDevice6";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(160D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConditionDevice_SelectedIndexChanged);
            return @__ctrl;
        }
    }
}
