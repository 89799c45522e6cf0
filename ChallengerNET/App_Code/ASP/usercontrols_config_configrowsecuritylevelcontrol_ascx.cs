namespace ASP
{
    using System.Web.UI;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/Config/ConfigRowSecurityLevelControl.ascx
    /// (178_ASP/src/ConfigRowSecurityLevelControl.ascx: the level buttons inside a settings row),
    /// which ConfigUserLevels.aspx names as a type; built here from that markup and served precompiled.
    /// </summary>
    public class usercontrols_config_configrowsecuritylevelcontrol_ascx : global::UserControls_Config_ConfigRowSecurityLevelControl
    {
        public usercontrols_config_configrowsecuritylevelcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigRowSecurityLevelControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            this.ConfigRow = row;
            row.Content = new CompiledTemplateBuilder(this.BuildContent);
            row.InitializeAsUserControl(this.Page);
            row.ID = "ConfigRow";
            ((IParserAccessor)this).AddParsedSubObject(row);
        }

        private void BuildContent(Control container)
        {
            usercontrols_config_securitylevelcontrol_ascx levels = new usercontrols_config_securitylevelcontrol_ascx();
            this.SecurityLevelControl = levels;
            levels.InitializeAsUserControl(this.Page);
            levels.ID = "SecurityLevelControl";
            ((IParserAccessor)container).AddParsedSubObject(levels);
        }
    }
}
