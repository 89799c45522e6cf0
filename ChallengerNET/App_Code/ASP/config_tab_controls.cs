namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/Config/ConfigTabPrgControl.ascx
    /// (018_part/src/ConfigTabPrgControl.ascx), which the generated configuration pages (129, 168, 187)
    /// name as a type; built here from that markup and served precompiled.
    /// </summary>
    public class usercontrols_config_configtabprgcontrol_ascx : global::UserControls_Config_ConfigTabPrg
    {
        public usercontrols_config_configtabprgcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigTabPrgControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            var rows = new global::ASP.usercontrols_config_configrowcustomprgscontrol_ascx();
            this.ConfigRowPrgs = rows;
            var tab = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            this.ConfigTabPrg = tab;
            tab.Content = new CompiledTemplateBuilder(container => container.Controls.Add(rows));
            tab.InitializeAsUserControl(this.Page);
            tab.ID = "ConfigTabPrg";
            tab.Tab = Text("CONFIG_PROGRAM_TAB");
            tab.Title = Text("CONFIG_PROGRAM_SETTINGS");
            rows.InitializeAsUserControl(this.Page);
            rows.ID = "ConfigRowPrgs";
            ((IParserAccessor)this).AddParsedSubObject(tab);
        }

        private string Text(string key)
        {
            return System.Convert.ToString(GetGlobalResourceObject("Resource", key), System.Globalization.CultureInfo.CurrentCulture);
        }
    }

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/Config/ConfigTabInterfaceControl.ascx
    /// (015_ASP/src/ConfigTabInterfaceControl.ascx), which the generated configuration pages (129, 168,
    /// 187) name as a type; built here from that markup and served precompiled.
    /// </summary>
    public class usercontrols_config_configtabinterfacecontrol_ascx : global::UserControls_Config_ConfigTabInterface
    {
        public usercontrols_config_configtabinterfacecontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigTabInterfaceControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.ListBoxInterface = new ListBox { ID = "ListBoxInterface", Width = Unit.Pixel(200), Rows = 1, SelectionMode = ListSelectionMode.Single };
            this.ListBoxInterface.SelectedIndexChanged += this.ListBoxInterfaceChanged;
            this.LabelStatus = new Label { ID = "LabelStatus" };
            this.LabelStatus.Attributes["style"] = "font-family:Courier New;font-size:small";
            var update = new global::ASP.usercontrols_button_ascx();
            this.ButtonUpdate = update;
            update.InitializeAsUserControl(this.Page);
            update.ID = "ButtonUpdate";
            update.Symbol = "Bt-Update.png";
            update.Tooltip = Text("CONFIG_BUTTON_UPDATE_TOOLTIP");
            update.Click += this.ButtonUpdateStatusClicked;
            this.UpdatePanelStatus = new UpdatePanel { ID = "UpdatePanelStatus", UpdateMode = UpdatePanelUpdateMode.Conditional };
            this.UpdatePanelStatus.ContentTemplate = new CompiledTemplateBuilder(container =>
            {
                container.Controls.Add(new LiteralControl("<div style=\"float:left\">"));
                container.Controls.Add(this.LabelStatus);
                container.Controls.Add(new LiteralControl("</div><div style=\"float:right\">"));
                container.Controls.Add(update);
                container.Controls.Add(new LiteralControl("</div>"));
            });
            this.PlaceHolderAddresses = new PlaceHolder { ID = "PlaceHolderAddresses" };
            this.PlaceHolderSubAddresses = new PlaceHolder { ID = "PlaceHolderSubAddresses" };
            var emgOff = new global::ASP.usercontrols_config_boolcontrol_ascx();
            this.BoolEmgOff = emgOff;
            emgOff.InitializeAsUserControl(this.Page);
            emgOff.ID = "BoolEmgOff";
            emgOff.OnText = Text("BUTTON_YES");
            emgOff.OffText = Text("BUTTON_NO");
            var subRowEmgOff = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            this.ConfigSubRowEmgOff = subRowEmgOff;
            subRowEmgOff.Content = new CompiledTemplateBuilder(container => container.Controls.Add(emgOff));
            subRowEmgOff.InitializeAsUserControl(this.Page);
            subRowEmgOff.ID = "ConfigSubRowEmgOff";
            subRowEmgOff.IsLastSubRow = true;
            subRowEmgOff.Title = Text("CONFIG_INTERFACE_IS_EMERGENCY_OFF");

            this.ConfigRowInterface = Row("ConfigRowInterface", Text("INTERFACE"), null, this.ListBoxInterface);
            this.ConfigRowStatus = Row("ConfigRowStatus", Text("CONFIG_INTERFACE_CURRENT_VALUE"), string.Empty, this.UpdatePanelStatus);
            this.ConfigRowEmgOff = Row("ConfigRowEmgOff", Text("CONFIG_INTERFACE_EMERGENCY_OFF"), Text("CONFIG_INTERFACE_EMERGENCY_OFF_DESC"), subRowEmgOff);

            var tab = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            this.ConfigTabInterface = tab;
            tab.Content = new CompiledTemplateBuilder(container =>
            {
                container.Controls.Add(this.ConfigRowInterface);
                container.Controls.Add(this.ConfigRowStatus);
                container.Controls.Add(this.PlaceHolderAddresses);
                container.Controls.Add(this.PlaceHolderSubAddresses);
                container.Controls.Add(this.ConfigRowEmgOff);
            });
            tab.InitializeAsUserControl(this.Page);
            tab.ID = "ConfigTabInterface";
            tab.ShowRefreshButton = true;
            tab.Tab = Text("INTERFACE");
            tab.Title = Text("CONFIG_INTERFACE_SETTINGS");
            ((IParserAccessor)this).AddParsedSubObject(tab);
        }

        private global::ASP.usercontrols_config_configrowcontrol_ascx Row(string id, string title, string subtitle, Control content)
        {
            var row = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            row.Content = new CompiledTemplateBuilder(container =>
            {
                if (content is UpdatePanel)
                {
                    container.Controls.Add(new LiteralControl("<div>"));
                    container.Controls.Add(content);
                    container.Controls.Add(new LiteralControl("</div>"));
                }
                else
                {
                    container.Controls.Add(content);
                }
            });
            row.InitializeAsUserControl(this.Page);
            row.ID = id;
            row.Title = title;
            if (subtitle != null)
            {
                row.Subtitle = subtitle;
            }
            return row;
        }

        private string Text(string key)
        {
            return System.Convert.ToString(GetGlobalResourceObject("Resource", key), System.Globalization.CultureInfo.CurrentCulture);
        }
    }

    /// <summary>
    /// The control class of ~/UserControls/Config/ConfigRowCustomParametersControl.ascx, which the
    /// generated configuration pages (129, 187) name as a type; neither markup nor a generated class
    /// stands in the tree, so it is built from the plainest markup its code-behind (015) declares:
    /// one place holder for the rows.
    /// </summary>
    public class usercontrols_config_configrowcustomparameterscontrol_ascx : global::UserControls_Config_ConfigRowCustomParametersControl
    {
        public usercontrols_config_configrowcustomparameterscontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigRowCustomParametersControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.PlaceHolder = new PlaceHolder { ID = "PlaceHolder" };
            ((IParserAccessor)this).AddParsedSubObject(this.PlaceHolder);
        }
    }
}
