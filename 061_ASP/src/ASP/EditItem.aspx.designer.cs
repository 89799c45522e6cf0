namespace ASP {
    using System;
    using System.Globalization;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    
    
    /// <summary>
    /// Panels_Computer_Panel_EditItem class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public partial class panels_computer_panel_edititem_aspx : global::Panels_Computer_Panel_EditItem, System.Web.IHttpHandler {
        
        /// <summary>
        /// ConfigRow5 control.
        /// </summary>
        /// <remarks>
        /// Auto-generated field.
        /// To modify move field declaration from designer file to code-behind file.
        /// </remarks>
        protected global::UserControls_Config_ConfigRowControl ConfigRow5;
        
        /// <summary>
        /// TextBoxKeypadKeys control.
        /// </summary>
        /// <remarks>
        /// Auto-generated field.
        /// To modify move field declaration from designer file to code-behind file.
        /// </remarks>
        protected global::System.Web.UI.WebControls.TextBox TextBoxKeypadKeys;
        
        /// <summary>
        /// ButtonKeypadKeysAssistant control.
        /// </summary>
        /// <remarks>
        /// Auto-generated field.
        /// To modify move field declaration from designer file to code-behind file.
        /// </remarks>
        protected global::UserControls_Button ButtonKeypadKeysAssistant;
        
        /// <summary>
        /// ConfigRow6 control.
        /// </summary>
        /// <remarks>
        /// Auto-generated field.
        /// To modify move field declaration from designer file to code-behind file.
        /// </remarks>
        protected global::UserControls_Config_ConfigRowControl ConfigRow6;
        
        /// <summary>
        /// KeypadFontDropdown control.
        /// </summary>
        /// <remarks>
        /// Auto-generated field.
        /// To modify move field declaration from designer file to code-behind file.
        /// </remarks>
        protected global::System.Web.UI.WebControls.DropDownList KeypadFontDropdown;
        
        /// <summary>
        /// KeypadFontSizeTextbox control.
        /// </summary>
        /// <remarks>
        /// Auto-generated field.
        /// To modify move field declaration from designer file to code-behind file.
        /// </remarks>
        protected global::System.Web.UI.WebControls.TextBox KeypadFontSizeTextbox;
        
        /// <summary>
        /// ConfigRow12 control.
        /// </summary>
        /// <remarks>
        /// Auto-generated field.
        /// To modify move field declaration from designer file to code-behind file.
        /// </remarks>
        protected global::UserControls_Config_ConfigRowControl ConfigRow12;
        
        /// <summary>
        /// ConfigTabKeypad control.
        /// </summary>
        /// <remarks>
        /// Auto-generated field.
        /// To modify move field declaration from designer file to code-behind file.
        /// </remarks>
        protected global::UserControls_Config_ConfigTabControl ConfigTabKeypad;
        
        /// <summary>
        /// TextBoxSliderCurrentValue control.
        /// </summary>
        /// <remarks>
        /// Auto-generated field.
        /// To modify move field declaration from designer file to code-behind file.
        /// </remarks>
        protected global::System.Web.UI.WebControls.TextBox TextBoxSliderCurrentValue;
        
        /// <summary>
        /// ButtonSliderCurrentValue control.
        /// </summary>
        /// <remarks>
        /// Auto-generated field.
        /// To modify move field declaration from designer file to code-behind file.
        /// </remarks>
        protected global::UserControls_Button ButtonSliderCurrentValue;
        
        /// <summary>
        /// ConfigRow7 control.
        /// </summary>
        /// <remarks>
        /// Auto-generated field.
        /// To modify move field declaration from designer file to code-behind file.
        /// </remarks>
        protected global::UserControls_Config_ConfigRowControl ConfigRow7;
        
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRow5() {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRow5 = row;
            row.Content = new CompiledTemplateBuilder(__BuildControl__control99);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRow5";
            row.Subtitle = "";
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TYPE_KEYPAD"), CultureInfo.CurrentCulture);
            return row;
        }
        
        private TextBox __BuildControlTextBoxKeypadKeys() {
            TextBox textBox = new TextBox();
            TextBoxKeypadKeys = textBox;
            textBox.ApplyStyleSheetSkin(this);
            textBox.ID = "TextBoxKeypadKeys";
            textBox.Width = new Unit(100d, UnitType.Percentage);
            textBox.Rows = 5;
            textBox.TextMode = TextBoxMode.MultiLine;
            textBox.AutoPostBack = false;
            textBox.Text = " ";
            textBox.Height = new Unit(100d, UnitType.Pixel);
            return textBox;
        }
        
        private usercontrols_button_ascx __BuildControlButtonKeypadKeysAssistant() {
            usercontrols_button_ascx button = new usercontrols_button_ascx();
            ButtonKeypadKeysAssistant = button;
            button.InitializeAsUserControl(Page);
            button.ID = "ButtonKeypadKeysAssistant";
            button.Width = 100;
            button.Height = 30;
            button.Text = Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_ASSISTANT"), CultureInfo.CurrentCulture);
            return button;
        }
        
        private void BuildKeypadKeysContent(Control container) {
            container.Controls.Add(new LiteralControl("\r\n                "));
            container.Controls.Add(__BuildControlTextBoxKeypadKeys());
            container.Controls.Add(new LiteralControl("\r\n                <br/>\r\n                "));
            container.Controls.Add(__BuildControlButtonKeypadKeysAssistant());
            container.Controls.Add(new LiteralControl("\r\n            "));
        }
        
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRow6() {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRow6 = row;
            row.Content = new CompiledTemplateBuilder(BuildKeypadKeysContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRow6";
            row.Subtitle = "";
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_KEYS"), CultureInfo.CurrentCulture);
            return row;
        }
        
        private void AddKeypadFontItems(ListItemCollection items) {
            string[,] fonts = {
                { "\"robotolight\"", "Roboto Light" },
                { "\"robotomedium\"", "Roboto Medium" },
                { "\"robotoregular\"", "Roboto Regular" },
                { "\"robotothin\"", "Roboto Thin" },
                { "Arial", "Arial" },
                { "\"Times New Roman\"", "Times New Roman" },
                { "\"Arial Narrow\"", "Arial Narrow" },
                { "\"Arial Rounded MT Bold\"", "Arial Rounded MT Bold" },
                { "\"Courier\"", "Courier " },
                { "\"Comic Sans MS\"", "Comic Sans MS" },
                { "\"Bauhaus 93\"", "Bauhaus 93" },
                { "\"Lucida Sans\"", "Lucida Sans" },
                { "\"Lucida Console\"", "Lucida Console" },
                { "\"Microsoft Sans Serif\"", "Microsoft Sans Serif" },
                { "\"Modern\"", "Modern" },
                { "\"OCR A Extended\"", "OCR A Extended" },
                { "\"Script\"", "Script" },
                { "\"Tw Cen MT\"", "Tw Cen MT" },
                { "\"Verdana\"", "Verdana" },
                { "\"White Rabbit\"", "White Rabbit" },
                { "\"Webdings\"", "Webdings" }
            };
            for (int index = 0; index < fonts.GetLength(0); index++) {
                items.Add(new ListItem(fonts[index, 1], fonts[index, 0]));
            }
        }
        
        private DropDownList __BuildControlKeypadFontDropdown() {
            DropDownList dropDown = new DropDownList();
            KeypadFontDropdown = dropDown;
            dropDown.ApplyStyleSheetSkin(this);
            dropDown.ID = "KeypadFontDropdown";
            dropDown.Width = new Unit(180d, UnitType.Pixel);
            AddKeypadFontItems(dropDown.Items);
            return dropDown;
        }
        
        private TextBox __BuildControlKeypadFontSizeTextbox() {
            TextBox textBox = new TextBox();
            KeypadFontSizeTextbox = textBox;
            textBox.ApplyStyleSheetSkin(this);
            textBox.ID = "KeypadFontSizeTextbox";
            textBox.Width = new Unit(100d, UnitType.Pixel);
            return textBox;
        }
        
        private Label CreateKeypadLabel(string text) {
            Label label = new Label();
            label.ApplyStyleSheetSkin(this);
            label.Text = text;
            return label;
        }
        
        private void BuildKeypadFontContent(Control container) {
            container.Controls.Add(new LiteralControl("\r\n                "));
            container.Controls.Add(CreateKeypadLabel(Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_FONT_TYPE"), CultureInfo.CurrentCulture)));
            container.Controls.Add(new LiteralControl("\r\n                "));
            container.Controls.Add(__BuildControlKeypadFontDropdown());
            container.Controls.Add(new LiteralControl("\r\n\r\n               "));
            container.Controls.Add(CreateKeypadLabel(Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_SIZE"), CultureInfo.CurrentCulture)));
            container.Controls.Add(new LiteralControl("\r\n                "));
            container.Controls.Add(CreateKeypadLabel(":"));
            container.Controls.Add(new LiteralControl("\r\n                "));
            container.Controls.Add(__BuildControlKeypadFontSizeTextbox());
            container.Controls.Add(new LiteralControl("\r\n\r\n            "));
        }
        
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRow12() {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRow12 = row;
            row.Content = new CompiledTemplateBuilder(BuildKeypadFontContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRow12";
            row.Subtitle = "";
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_FONT"), CultureInfo.CurrentCulture);
            return row;
        }
        
        private void BuildKeypadTabContent(Control container) {
            container.Controls.Add(new LiteralControl("\r\n\r\n        \r\n        "));
            container.Controls.Add(__BuildControlConfigRow5());
            container.Controls.Add(new LiteralControl("\r\n\r\n        \r\n        "));
            container.Controls.Add(__BuildControlConfigRow6());
            container.Controls.Add(new LiteralControl("\r\n        \r\n        "));
            container.Controls.Add(__BuildControlConfigRow12());
            container.Controls.Add(new LiteralControl("\r\n\r\n\r\n    "));
        }
        
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabKeypad() {
            usercontrols_config_configtabcontrol_ascx tab = new usercontrols_config_configtabcontrol_ascx();
            ConfigTabKeypad = tab;
            tab.Content = new CompiledTemplateBuilder(BuildKeypadTabContent);
            tab.InitializeAsUserControl(Page);
            tab.ID = "ConfigTabKeypad";
            tab.Tab = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TYPE_KEYPAD"), CultureInfo.CurrentCulture);
            tab.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_KEYPAD_DESC"), CultureInfo.CurrentCulture);
            return tab;
        }
        
        private TextBox __BuildControlTextBoxSliderCurrentValue() {
            TextBox textBox = new TextBox();
            TextBoxSliderCurrentValue = textBox;
            textBox.ApplyStyleSheetSkin(this);
            textBox.ID = "TextBoxSliderCurrentValue";
            textBox.Width = new Unit(370d, UnitType.Pixel);
            textBox.Attributes["style"] = "margin-bottom: 5px;";
            return textBox;
        }
        
        private usercontrols_button_ascx __BuildControlButtonSliderCurrentValue() {
            usercontrols_button_ascx button = new usercontrols_button_ascx();
            ButtonSliderCurrentValue = button;
            button.InitializeAsUserControl(Page);
            button.ID = "ButtonSliderCurrentValue";
            button.Width = 100;
            button.Height = 30;
            button.Text = Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_ASSISTANT"), CultureInfo.CurrentCulture);
            return button;
        }
        
        private void BuildSliderCurrentValueContent(Control container) {
            container.Controls.Add(new LiteralControl("\r\n                "));
            container.Controls.Add(__BuildControlTextBoxSliderCurrentValue());
            container.Controls.Add(new LiteralControl("\r\n                <br/>\r\n                "));
            container.Controls.Add(__BuildControlButtonSliderCurrentValue());
            container.Controls.Add(new LiteralControl("\r\n            "));
        }
        
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRow7() {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRow7 = row;
            row.Content = new CompiledTemplateBuilder(BuildSliderCurrentValueContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRow7";
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CURRENT_VALUE"), CultureInfo.CurrentCulture);
            return row;
        }
        
        private void __BuildControl__control135(ListItemCollection items) {
            items.Add(new ListItem(Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_ALIGNMENT_CHOICE_LEFT_TO_RIGHT"), CultureInfo.CurrentCulture), "leftright"));
            items.Add(new ListItem(Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_ALIGNMENT_CHOICE_TOP_TO_DOWN"), CultureInfo.CurrentCulture), "topdown"));
            items.Add(new ListItem(Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_ALIGNMENT_CHOICE_DOWN_TO_UP"), CultureInfo.CurrentCulture), "bottomup"));
        }
    }
}
