namespace ASP
{
    using System;
    using System.Web.UI;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class of ~/Panels/Computer/Assistants/Metering/ConfigMeteringTab.ascx (058), which
    /// the metering configuration page names as a type: what its markup (058_part/src/ConfigMeteringTab.ascx)
    /// holds, built as the generated class would: the tab with the diagram-type row, the meters'
    /// placeholder and the row creating a meter. Served precompiled.
    /// </summary>
    public class panels_computer_assistants_metering_configmeteringtab_ascx : global::Panels_Computer_Assistants_Metering_ConfigMeteringTab
    {
        public panels_computer_assistants_metering_configmeteringtab_ascx()
        {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Metering/ConfigMeteringTab.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.ConfigTabMeterGroup = new usercontrols_config_configtabcontrol_ascx();
            this.ConfigTabMeterGroup.Content = new CompiledTemplateBuilder(this.BuildContent);
            this.ConfigTabMeterGroup.InitializeAsUserControl(this.Page);
            this.ConfigTabMeterGroup.ID = "ConfigTabMeterGroup";
            this.ConfigTabMeterGroup.Tab = "";
            this.ConfigTabMeterGroup.Title = "";
            this.ConfigTabMeterGroup.HideSaveButton = false;
            ((IParserAccessor)this).AddParsedSubObject(this.ConfigTabMeterGroup);
        }

        private void BuildContent(Control container)
        {
            this.MultiSelectType = new usercontrols_multibuttoncontrol_ascx { ID = "MultiSelectType", AllowMultipleSelection = false };
            ((IParserAccessor)container).AddParsedSubObject(this.Row("CONFIG_METERING_CHOOSE_DIAGRAM_TYPE", this.MultiSelectType));
            this.MeterPlaceHolder = new PlaceHolder { ID = "MeterPlaceHolder" };
            ((IParserAccessor)container).AddParsedSubObject(this.MeterPlaceHolder);
            this.TextBoxName = new TextBox { ID = "TextBoxName", Width = 300, CssClass = "new-metering-Textbox" };
            this.LabelError = new Label { ID = "LabelError", CssClass = "new-meter-error-label" };
            this.ButtonCreateMetering = new usercontrols_button_ascx();
            this.ButtonCreateMetering.InitializeAsUserControl(this.Page);
            this.ButtonCreateMetering.ID = "ButtonCreateMetering";
            this.ButtonCreateMetering.Width = 200;
            this.ButtonCreateMetering.Height = 40;
            this.ButtonCreateMetering.Color = "Green";
            this.ButtonCreateMetering.Text = Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CREATE"));
            this.ButtonCreateMetering.Click += this.ButtonCreateMetering_OnClick;
            ((IParserAccessor)container).AddParsedSubObject(this.Row("CONFIG_METERING_CREATE_NEW_METER",
                new Label { Width = 160, Text = Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION")) },
                this.TextBoxName, this.LabelError, this.ButtonCreateMetering));
        }

        private usercontrols_config_configrowcontrol_ascx Row(string title, params Control[] controls)
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            row.Content = new CompiledTemplateBuilder(container =>
            {
                foreach (Control control in controls)
                {
                    ((IParserAccessor)container).AddParsedSubObject(control);
                }
            });
            row.InitializeAsUserControl(this.Page);
            row.Title = Convert.ToString(this.GetGlobalResourceObject("Resource", title));
            row.Subtitle = Convert.ToString(this.GetGlobalResourceObject("Resource", title + "_DESC"));
            return row;
        }
    }

    /// <summary>
    /// The control class of ~/Panels/Computer/Assistants/Metering/PopUpAddManualData.ascx, which has
    /// neither markup nor a generated class in the tree: the plainest markup for what its code-behind
    /// (066_ASP/src/popupaddmanualdata.ascx.cs) declares, laid out as the one-text-box pop-up with
    /// the production/consumption choice above the text box. Served precompiled.
    /// </summary>
    public class panels_computer_assistants_metering_popupaddmanualdata_ascx : global::Panels_Computer_Assistants_Metering_PopUpAddManualData
    {
        public panels_computer_assistants_metering_popupaddmanualdata_ascx()
        {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Metering/PopUpAddManualData.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.ContentBlocker = new Panel { ID = "ContentBlocker", CssClass = "contentBlocker", Visible = false };
            this.PopUpSimple = new Panel { ID = "PopUpSimple", CssClass = "popup", Visible = false };
            this.PopUpTitle = new Label { ID = "PopUpTitle" };
            this.SelectButtons = new usercontrols_multibuttoncontrol_ascx { ID = "SelectButtons" };
            this.DescriptionLabel = new Label { ID = "DescriptionLabel" };
            this.InputTextbox = new TextBox { ID = "InputTextbox", CssClass = "InputTextBox" };
            this.Save = PopUpTextBoxTree.Button("Save", "Green", this.SaveClicked_OnClick);
            this.Cancel = PopUpTextBoxTree.Button("Cancel", "Red", this.DiscardClicked_OnClick);
            this.PopUpSimple.Controls.Add(this.SelectButtons);
            PopUpTextBoxTree.Build(this, this.ContentBlocker, this.PopUpSimple, this.PopUpTitle, this.Save, this.Cancel, this.DescriptionLabel, this.InputTextbox);
        }
    }
}

namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class of ~/Panels/Computer/Assistants/Statistics/PopUpStatisticControl.ascx, which has
    /// neither markup nor a generated class in the tree: the plainest markup for what its code-behind
    /// (157_part/src/PopUpStatisticControl.ascx.cs) declares: the blocker, then the pop-up with its title,
    /// description, hidden fields, configure button, picture panel, file panel and close button, and
    /// the CSV pop-up. Served precompiled.
    /// </summary>
    public class panels_computer_assistants_statistics_popupstatisticcontrol_ascx : global::Panels_Computer_Assistants_Statistics_PopUpStatisticControl
    {
        public panels_computer_assistants_statistics_popupstatisticcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Statistics/PopUpStatisticControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.ContentBlocker = new Panel { ID = "ContentBlocker", CssClass = "contentBlockerStatistic", Visible = false };
            this.PopUpStatistic = new Panel { ID = "PopUpStatistic", CssClass = "popupStatistic", Visible = false };
            this.HiddenPath = new HiddenField { ID = "HiddenPath" };
            this.HiddenCSV = new HiddenField { ID = "HiddenCSV" };
            this.hidScroll = new HiddenField { ID = "hidScroll" };
            this.PopUpTitle = new Label { ID = "PopUpTitle" };
            this.DescriptionLabel = new Label { ID = "DescriptionLabel" };
            this.newEditButtonClick = new Button { ID = "newEditButtonClick" };
            this.newEditButtonClick.Style["display"] = "none";
            this.newEditButtonClick.Click += this.ConfigButton_OnClick;
            this.Image = new Image { ID = "Image" };
            this.ImagePanel = new Panel { ID = "ImagePanel" };
            this.ImagePanel.Controls.Add(this.Image);
            this.FilePlaceHolder = new PlaceHolder { ID = "FilePlaceHolder" };
            this.FilePanel = new Panel { ID = "FilePanel", Visible = false };
            this.FilePanel.Controls.Add(this.FilePlaceHolder);
            this.CloseButton = new usercontrols_button_ascx { ID = "CloseButton", Color = "Red", Width = 105 };
            this.CloseButton.Click += this.CloseButton_OnClick;
            foreach (Control control in new Control[] { this.HiddenPath, this.HiddenCSV, this.hidScroll, this.PopUpTitle, this.DescriptionLabel,
                this.newEditButtonClick, this.ImagePanel, this.FilePanel, this.CloseButton })
            {
                this.PopUpStatistic.Controls.Add(control);
            }
            this.popupShowCSV = new panels_computer_assistants_statistics_popupshowcsv_ascx { ID = "popupShowCSV" };
            ((IParserAccessor)this).AddParsedSubObject(this.ContentBlocker);
            ((IParserAccessor)this).AddParsedSubObject(this.PopUpStatistic);
            ((IParserAccessor)this).AddParsedSubObject(this.popupShowCSV);
        }
    }
}
