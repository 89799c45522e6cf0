namespace ASP
{
    using System.Web.UI;

    /// <summary>
    /// The control class of ~/UserControls/Config/ApplicationStartStopControl.ascx, which the common
    /// tab (178) names as a type; neither markup nor a generated class stands in the tree, so it is
    /// built from the plainest markup its code-behind (139) declares: the start/stop button in an
    /// update panel.
    /// </summary>
    public class usercontrols_config_applicationstartstopcontrol_ascx : global::UserControls_Config_ApplicationStartStopControl
    {
        public usercontrols_config_applicationstartstopcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ApplicationStartStopControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.StartStop = new global::ASP.usercontrols_button_ascx();
            this.StartStop.InitializeAsUserControl(this.Page);
            this.StartStop.ID = "StartStop";
            this.StartStop.Click += this.StartStop_Click;
            this.UpdatePanel = new UpdatePanel { ID = "UpdatePanel", UpdateMode = UpdatePanelUpdateMode.Conditional };
            this.UpdatePanel.ContentTemplate = new CompiledTemplateBuilder(container => container.Controls.Add(this.StartStop));
            ((IParserAccessor)this).AddParsedSubObject(this.UpdatePanel);
        }
    }
}
