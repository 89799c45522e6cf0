namespace ASP
{
    using System;
    using System.Web.UI;
    using System.Web.UI.WebControls;

    /// <summary>
    /// What the kept piece of ConfigUserLevels.aspx's generated class (145_ASP/src/ASP/ConfigUserLevels.aspx.g.cs:
    /// the title and the general tab's rows) lacks: the page's tree on ~/MasterPages/Config.master and
    /// the other tabs in their plainest form, a placeholder for the code-behind's rows and a reset
    /// button each.
    /// </summary>
    public partial class panels_computer_assistants_security_configuserlevels_aspx
    {
        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.MasterPageFile = "~/MasterPages/Config.master";
            this.AddContentTemplate("title", new CompiledTemplateBuilder(this.__BuildControlContentTitle));
            this.AddContentTemplate("ContentPlaceHolder", new CompiledTemplateBuilder(this.BuildTabs));
        }

        private void BuildTabs(Control container)
        {
            container.Controls.Add(this.Tab("ConfigTabGeneral", this.__BuildControl__control3));
            container.Controls.Add(this.Tab("ConfigTabMaps", c => this.Rows(c, this.PlaceHolderMapsShow = this.PlaceHolder("PlaceHolderMapsShow"), this.ButtonMapsReset = this.ResetButton("ButtonMapsReset", this.ButtonMapsResetClicked))));
            container.Controls.Add(this.Tab("ConfigTabAssistants", c => this.Rows(c, this.PlaceHolderAssistantsShow = this.PlaceHolder("PlaceHolderAssistantsShow"), this.ButtonAssistantsReset = this.ResetButton("ButtonAssistantsReset", this.ButtonAssistantsResetClicked))));
            container.Controls.Add(this.Tab("ConfigTabPanel", c => this.Rows(c, this.PlaceHolderPanelShow = this.PlaceHolder("PlaceHolderPanelShow"), this.ButtonPanelReset = this.ResetButton("ButtonPanelReset", this.ButtonPanelResetClicked))));
            container.Controls.Add(this.Tab("ConfigTabMediaAudio", c => this.Rows(c, this.PlaceHolderMediaAudioShow = this.PlaceHolder("PlaceHolderMediaAudioShow"), this.ButtonMediaAudioReset = this.ResetButton("ButtonMediaAudioReset", this.ButtonMediaAudioResetClicked))));
            container.Controls.Add(this.Tab("ConfigTabMediaVideo", c => this.Rows(c, this.PlaceHolderMediaVideoShow = this.PlaceHolder("PlaceHolderMediaVideoShow"), this.ButtonMediaVideoReset = this.ResetButton("ButtonMediaVideoReset", this.ButtonMediaVideoResetClicked))));
            container.Controls.Add(this.Tab("ConfigTabInfoPanel", c => this.Rows(c, this.PlaceHolderInfoPanelShow = this.PlaceHolder("PlaceHolderInfoPanelShow"), this.ButtonInfoPanelReset = this.ResetButton("ButtonInfoPanelReset", this.ButtonInfoPanelResetClicked))));
            container.Controls.Add(this.Tab("ConfigTabService", c => this.Rows(c, this.PlaceHolderServieShow = this.PlaceHolder("PlaceHolderServieShow"), this.ButtonServiceReset = this.ResetButton("ButtonServiceReset", this.ButtonServiceResetClicked))));
            container.Controls.Add(this.Tab("ConfigTabSpecial", c => this.Rows(c, this.ButtonSpecialReset = this.ResetButton("ButtonSpecialReset", this.ButtonSpecialResetClicked))));
            container.Controls.Add(this.Tab("ConfigTabCalendar", c => this.Rows(c, this.PlaceHolderCalendarShow = this.PlaceHolder("PlaceHolderCalendarShow"), this.PlaceHolderCalendarEdit = this.PlaceHolder("PlaceHolderCalendarEdit"), this.ButtonCalendarReset = this.ResetButton("ButtonCalendarReset", this.ButtonCalendarResetClicked))));
            container.Controls.Add(this.Tab("ConfigTabCameras", c => this.Rows(c, this.PlaceHolderCamerasShow = this.PlaceHolder("PlaceHolderCamerasShow"), this.ButtonCamerasReset = this.ResetButton("ButtonCamerasReset", this.ButtonCamerasResetClicked))));
        }

        private usercontrols_config_configtabcontrol_ascx Tab(string id, BuildTemplateMethod content)
        {
            usercontrols_config_configtabcontrol_ascx tab = new usercontrols_config_configtabcontrol_ascx();
            tab.Content = new CompiledTemplateBuilder(content);
            tab.InitializeAsUserControl(this.Page);
            tab.ID = id;
            tab.HideSaveButton = true;
            tab.Tab = id.Substring("ConfigTab".Length);
            return tab;
        }

        private void Rows(Control container, params Control[] controls)
        {
            foreach (Control control in controls)
            {
                ((IParserAccessor)container).AddParsedSubObject(control);
            }
        }

        private PlaceHolder PlaceHolder(string id)
        {
            return new PlaceHolder { ID = id };
        }

        private usercontrols_button_ascx ResetButton(string id, EventHandler clicked)
        {
            usercontrols_button_ascx button = new usercontrols_button_ascx();
            button.InitializeAsUserControl(this.Page);
            button.ID = id;
            button.Width = 150;
            button.Height = 40;
            button.Text = Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_RESET"));
            button.Click += clicked;
            return button;
        }
    }
}
