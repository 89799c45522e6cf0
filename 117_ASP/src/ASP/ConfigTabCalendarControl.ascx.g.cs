#pragma warning disable 1591

using System;
using System.Globalization;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_calendar_configtabcalendarcontrol_ascx control.
    /// </summary>
    /// <remarks>
    /// Builds the control tree of the calendar configuration tab: name, description,
    /// import settings, calendar entries and the delete row.
    /// </remarks>
    public class panels_computer_assistants_calendar_configtabcalendarcontrol_ascx : global::Panels_Computer_Assistants_Calendar_ConfigTabCalendarControl {
        
        public panels_computer_assistants_calendar_configtabcalendarcontrol_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Calendar/ConfigTabCalendarControl.ascx";
        }
        
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            ((IParserAccessor)this).AddParsedSubObject(BuildConfigTab());
        }
        
        private static T CreateControl<T>() where T : class, new() {
            IServiceProvider activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (activator != null) {
                return (T)activator.GetService(typeof(T));
            }
            return new T();
        }
        
        private string GetResourceText(string key) {
            return Convert.ToString(this.GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture);
        }
        
        private static void AddLiteral(IParserAccessor parent, string text) {
            parent.AddParsedSubObject(new LiteralControl(text));
        }
        
        private HtmlGenericControl CreateDiv(string id, bool setTemplateControl) {
            HtmlGenericControl div = new HtmlGenericControl("div");
            if (setTemplateControl) {
                div.TemplateControl = this;
            }
            div.ID = id;
            return div;
        }
        
        private Label CreateTextLabel(string resourceKey) {
            Label label = CreateControl<Label>();
            label.ApplyStyleSheetSkin(this.Page);
            label.Text = GetResourceText(resourceKey);
            return label;
        }
        
        private TextBox CreateTextBox(string id, double width) {
            TextBox textBox = CreateControl<TextBox>();
            textBox.TemplateControl = this;
            textBox.ApplyStyleSheetSkin(this.Page);
            textBox.ID = id;
            textBox.Width = new Unit(width, UnitType.Pixel);
            return textBox;
        }
        
        private usercontrols_button_ascx CreateButton(string id, int width, int height, string textKey) {
            usercontrols_button_ascx button = CreateControl<usercontrols_button_ascx>();
            button.InitializeAsUserControl(this.Page);
            button.ID = id;
            button.Width = width;
            button.Height = height;
            button.Text = GetResourceText(textKey);
            return button;
        }
        
        private usercontrols_config_configrowcontrol_ascx CreateConfigRow(string id, BuildTemplateMethod content, string titleKey) {
            usercontrols_config_configrowcontrol_ascx row = CreateControl<usercontrols_config_configrowcontrol_ascx>();
            row.Content = new CompiledTemplateBuilder(content);
            row.InitializeAsUserControl(this.Page);
            row.ID = id;
            row.Title = GetResourceText(titleKey);
            return row;
        }
        
        private usercontrols_config_configsubrowcontrol_ascx CreateConfigSubRow(string id, BuildTemplateMethod content, string titleKey) {
            usercontrols_config_configsubrowcontrol_ascx subRow = CreateControl<usercontrols_config_configsubrowcontrol_ascx>();
            subRow.Content = new CompiledTemplateBuilder(content);
            subRow.InitializeAsUserControl(this.Page);
            subRow.ID = id;
            subRow.Title = GetResourceText(titleKey);
            return subRow;
        }
        
        private usercontrols_config_configtabcontrol_ascx BuildConfigTab() {
            usercontrols_config_configtabcontrol_ascx tab = CreateControl<usercontrols_config_configtabcontrol_ascx>();
            ConfigTab = tab;
            tab.Content = new CompiledTemplateBuilder(BuildConfigTabContent);
            tab.InitializeAsUserControl(this.Page);
            tab.ID = "ConfigTab";
            tab.HideBackButton = true;
            return tab;
        }
        
        private void BuildConfigTabContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n        ");
            ConfigRowName = CreateConfigRow("ConfigRowName", BuildNameRowContent, "NAME");
            parent.AddParsedSubObject(ConfigRowName);
            AddLiteral(parent, "\r\n        ");
            ConfigRowDescription = CreateConfigRow("ConfigRowDescription", BuildDescriptionRowContent, "DESCRIPTION");
            parent.AddParsedSubObject(ConfigRowDescription);
            AddLiteral(parent, "\r\n        ");
            ConfigRowImport = CreateConfigRow("ConfigRowImport", BuildImportRowContent, "CONFIG_CALENDAR_IMPORT");
            ConfigRowImport.Subtitle = GetResourceText("CONFIG_CALENDAR_IMPORT_DESC");
            parent.AddParsedSubObject(ConfigRowImport);
            AddLiteral(parent, "\r\n        ");
            ConfigRowEntries = CreateConfigRow("ConfigRowEntries", BuildEntriesRowContent, "CONFIG_CALENDAR_ENTRIES");
            ConfigRowEntries.Subtitle = GetResourceText("CONFIG_CALENDAR_ENTRIES_DESC");
            parent.AddParsedSubObject(ConfigRowEntries);
            AddLiteral(parent, "\r\n        ");
            ConfigRowDeleteCalendar = CreateConfigRow("ConfigRowDeleteCalendar", BuildDeleteCalendarRowContent, "DELETE");
            parent.AddParsedSubObject(ConfigRowDeleteCalendar);
            AddLiteral(parent, "\r\n    ");
        }
        
        private void BuildNameRowContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                <div>\r\n                    <div style=\"float:left;font-weight:bold\">");
            Literal nodeName = CreateControl<Literal>();
            LiteralNodeName = nodeName;
            nodeName.TemplateControl = this;
            nodeName.ID = "LiteralNodeName";
            parent.AddParsedSubObject(nodeName);
            AddLiteral(parent, "</div>\r\n                    ");
            parent.AddParsedSubObject(BuildDivButtonRenameNode());
            AddLiteral(parent, "\r\n                </div>\r\n            ");
        }
        
        private HtmlGenericControl BuildDivButtonRenameNode() {
            HtmlGenericControl div = CreateDiv("DivButtonRenameNode", true);
            DivButtonRenameNode = div;
            div.Attributes["style"] = "float:right";
            IParserAccessor parent = div;
            AddLiteral(parent, "\r\n                        ");
            global::System.Web.UI.UpdatePanel updatePanel = CreateControl<global::System.Web.UI.UpdatePanel>();
            UpdatePanelRename = updatePanel;
            updatePanel.ContentTemplate = new CompiledTemplateBuilder(BuildRenamePanelContent);
            updatePanel.ID = "UpdatePanelRename";
            parent.AddParsedSubObject(updatePanel);
            AddLiteral(parent, "\r\n                    ");
            return div;
        }
        
        private void BuildRenamePanelContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                            ");
            usercontrols_button_ascx button = CreateButton("ButtonRenameNode", 150, 40, "BUTTON_RENAME");
            ButtonRenameNode = button;
            button.Click += ButtonRenameNodeClicked;
            parent.AddParsedSubObject(button);
            AddLiteral(parent, "\r\n                        ");
        }
        
        private void BuildDescriptionRowContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                ");
            TextBoxDescription = CreateTextBox("TextBoxDescription", 400d);
            parent.AddParsedSubObject(TextBoxDescription);
            AddLiteral(parent, "\r\n            ");
        }
        
        private void BuildImportRowContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                <div style=\"float:left\">\r\n                    ");
            usercontrols_button_ascx button = CreateButton("ButtonShowImportSettings", 150, 40, "CONFIG_CALENDAR_BUTTON_CONFIGURE_IMPORT");
            ButtonShowImportSettings = button;
            button.TextSize = "14";
            parent.AddParsedSubObject(button);
            AddLiteral(parent, "\r\n                </div>\r\n                ");
            global::System.Web.UI.UpdatePanel updatePanel = CreateControl<global::System.Web.UI.UpdatePanel>();
            UpdatePanel = updatePanel;
            updatePanel.TemplateControl = this;
            updatePanel.ContentTemplate = new CompiledTemplateBuilder(BuildImportPanelContent);
            updatePanel.ID = "UpdatePanel";
            parent.AddParsedSubObject(updatePanel);
            AddLiteral(parent, "\r\n            ");
        }
        
        private void BuildImportPanelContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                ");
            HtmlGenericControl importInfo = CreateDiv("DivImportInfo", true);
            DivImportInfo = importInfo;
            importInfo.Attributes["style"] = "float:left;height:40px;line-height:40px;margin-left:10px;font-size:smaller";
            parent.AddParsedSubObject(importInfo);
            AddLiteral(parent, "\r\n                ");
            parent.AddParsedSubObject(BuildDivImportSettings());
            AddLiteral(parent, "\r\n                ");
        }
        
        private HtmlGenericControl BuildDivImportSettings() {
            HtmlGenericControl div = CreateDiv("DivImportSettings", true);
            DivImportSettings = div;
            div.Attributes["style"] = "margin-top:10px;display:none";
            IParserAccessor parent = div;
            AddLiteral(parent, "\r\n                    ");
            ConfigSubRowImportFrom = CreateConfigSubRow("ConfigSubRowImportFrom", BuildImportFromContent, "CONFIG_CALENDAR_IMPORT_FROM");
            parent.AddParsedSubObject(ConfigSubRowImportFrom);
            AddLiteral(parent, "\r\n                    ");
            ConfigSubRowUpdateInterval = CreateConfigSubRow("ConfigSubRowUpdateInterval", BuildUpdateIntervalContent, "CONFIG_CALENDAR_INTERVAL");
            parent.AddParsedSubObject(ConfigSubRowUpdateInterval);
            AddLiteral(parent, "\r\n                    ");
            parent.AddParsedSubObject(BuildDivImportPath());
            AddLiteral(parent, "\r\n                ");
            return div;
        }
        
        private void BuildImportFromContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                            ");
            ListBox listBox = CreateControl<ListBox>();
            ListBoxImportFrom = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this.Page);
            listBox.ID = "ListBoxImportFrom";
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            listBox.Width = new Unit(200d, UnitType.Pixel);
            listBox.AutoPostBack = true;
            listBox.Items.Add(new ListItem { Value = "", Text = GetResourceText("CONFIG_CALENDAR_CHOICE_NO_IMPORT") });
            listBox.Items.Add(new ListItem { Value = IMPORT_TYPE_CSV_STD, Text = GetResourceText("CSV_FILE") });
            listBox.SelectedIndexChanged += ListBoxImportFromChanged;
            parent.AddParsedSubObject(listBox);
            AddLiteral(parent, "\r\n                        ");
        }
        
        private void BuildUpdateIntervalContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                            ");
            TextBoxImportInterval = CreateTextBox("TextBoxImportInterval", 50d);
            parent.AddParsedSubObject(TextBoxImportInterval);
            AddLiteral(parent, "\r\n                            ");
            Label minutes = CreateTextLabel("MINUTES");
            minutes.TemplateControl = this;
            parent.AddParsedSubObject(minutes);
            AddLiteral(parent, " \r\n                        ");
        }
        
        private HtmlGenericControl BuildDivImportPath() {
            HtmlGenericControl div = CreateDiv("DivImportPath", false);
            DivImportPath = div;
            div.Attributes["style"] = "display:none";
            IParserAccessor parent = div;
            AddLiteral(parent, "\r\n                        ");
            usercontrols_config_configsubrowcontrol_ascx subRow = CreateConfigSubRow("ConfigSubRowImportPath", BuildImportPathContent, "FILE_PATH");
            ConfigSubRowImportPath = subRow;
            subRow.IsLastSubRow = true;
            parent.AddParsedSubObject(subRow);
            AddLiteral(parent, "\r\n                    ");
            return div;
        }
        
        private void BuildImportPathContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                                ");
            TextBox importPath = CreateTextBox("TextBoxImportPath", 300d);
            TextBoxImportPath = importPath;
            importPath.AutoPostBack = true;
            importPath.TextChanged += ImportPathChanged;
            parent.AddParsedSubObject(importPath);
            AddLiteral(parent, "\r\n                                <div style=\"padding-top:10px;text-align:right\">\r\n                                    ");
            usercontrols_button_ascx button = CreateButton("ButtonImport", 100, 40, "IMPORT");
            ButtonImport = button;
            button.Click += ImportClicked;
            parent.AddParsedSubObject(button);
            AddLiteral(parent, "\r\n                                </div>\r\n                            ");
        }
        
        private void BuildEntriesRowContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                <div>\r\n                    ");
            global::System.Web.UI.UpdatePanel updatePanel = CreateControl<global::System.Web.UI.UpdatePanel>();
            UpdatePanelEntries = updatePanel;
            updatePanel.TemplateControl = this;
            updatePanel.ContentTemplate = new CompiledTemplateBuilder(BuildEntriesPanelContent);
            updatePanel.ID = "UpdatePanelEntries";
            parent.AddParsedSubObject(updatePanel);
            AddLiteral(parent, "\r\n                </div>\r\n            ");
        }
        
        private void BuildEntriesPanelContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                        ");
            parent.AddParsedSubObject(BuildDivEntriesHeader());
            AddLiteral(parent, "\r\n                        ");
            parent.AddParsedSubObject(BuildDivEntriesNone());
            AddLiteral(parent, "\r\n                        ");
            PlaceHolder placeHolder = CreateControl<PlaceHolder>();
            PlaceHolderEntries = placeHolder;
            placeHolder.TemplateControl = this;
            placeHolder.ID = "PlaceHolderEntries";
            parent.AddParsedSubObject(placeHolder);
            AddLiteral(parent, "\r\n                        ");
            parent.AddParsedSubObject(BuildDivNewEntry());
            AddLiteral(parent, "\r\n                        <div style=\"padding:5px\">\r\n                            ");
            Label errorLabel = CreateControl<Label>();
            LabelErrorEntries = errorLabel;
            errorLabel.TemplateControl = this;
            errorLabel.ApplyStyleSheetSkin(this.Page);
            errorLabel.ID = "LabelErrorEntries";
            errorLabel.Attributes["style"] = "color:red";
            parent.AddParsedSubObject(errorLabel);
            AddLiteral(parent, "\r\n                        </div>\r\n                    ");
        }
        
        private HtmlGenericControl BuildDivEntriesHeader() {
            HtmlGenericControl div = CreateDiv("DivEntriesHeader", true);
            DivEntriesHeader = div;
            IParserAccessor parent = div;
            AddLiteral(parent, "\r\n                            <div style=\"float:left;width:85px\">\r\n                                ");
            parent.AddParsedSubObject(CreateTextLabel("DATE"));
            AddLiteral(parent, " \r\n                            </div>\r\n                            <div style=\"padding-left:5px;float:left;width:100px\">\r\n                                ");
            parent.AddParsedSubObject(CreateTextLabel("TIME"));
            AddLiteral(parent, " \r\n                            </div>\r\n                            <div style=\"padding-left:5px;float:left\">\r\n                                ");
            parent.AddParsedSubObject(CreateTextLabel("FUNCTION"));
            AddLiteral(parent, " \r\n                            </div>\r\n                            <br style=\"clear:left\" />\r\n                        ");
            return div;
        }
        
        private HtmlGenericControl BuildDivEntriesNone() {
            HtmlGenericControl div = CreateDiv("DivEntriesNone", true);
            DivEntriesNone = div;
            div.Attributes["style"] = "display:none";
            IParserAccessor parent = div;
            AddLiteral(parent, "\r\n                            ");
            parent.AddParsedSubObject(CreateTextLabel("CONFIG_CALENDAR_NO_ENTRIES"));
            AddLiteral(parent, " \r\n                        ");
            return div;
        }
        
        private HtmlGenericControl BuildDivNewEntry() {
            HtmlGenericControl div = CreateDiv("DivNewEntry", true);
            DivNewEntry = div;
            IParserAccessor parent = div;
            AddLiteral(parent, "\r\n                            ");
            usercontrols_button_ascx newEntry = CreateButton("ButtonNewEntry", 140, 30, "BUTTON_NEW_ENTRY");
            ButtonNewEntry = newEntry;
            newEntry.Click += NewEntryClicked;
            parent.AddParsedSubObject(newEntry);
            AddLiteral(parent, "\r\n                            <div style=\"float: right\">\r\n                                ");
            usercontrols_button_ascx deleteAll = CreateButton("ButtonDeleteAllEntries", 140, 30, "BUTTON_DELETE_ALL");
            ButtonDeleteAllEntries = deleteAll;
            deleteAll.Color = "Red";
            deleteAll.Click += DeleteAllEntriesClicked;
            parent.AddParsedSubObject(deleteAll);
            AddLiteral(parent, "\r\n                            </div>\r\n                        ");
            return div;
        }
        
        private void BuildDeleteCalendarRowContent(Control container) {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                <div>\r\n                    <div style=\"float:left\"></div>\r\n                    <div style=\"float:right\">\r\n                        ");
            usercontrols_button_ascx button = CreateButton("ButtonDeleteCalendar", 150, 40, "CONFIG_CALENDAR_BUTTON_REMOVE_CALENDAR");
            ButtonDeleteCalendar = button;
            button.Color = "Red";
            button.Click += ButtonDeleteCalendarClicked;
            parent.AddParsedSubObject(button);
            AddLiteral(parent, "\r\n                    </div>\r\n                </div>\r\n            ");
        }
    }
}

#pragma warning restore 1591
