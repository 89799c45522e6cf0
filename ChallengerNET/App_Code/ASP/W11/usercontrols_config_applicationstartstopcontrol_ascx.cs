namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class of ~/UserControls/Config/ApplicationStartStopControl.ascx, which has
    /// neither markup nor a generated class in the tree: the plainest markup for what its
    /// code-behind (139_UserControlsConfig/src/ApplicationStartStopControl.ascx.cs) uses, the
    /// start/stop button. Served precompiled, like the other controls of its folder.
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
            this.StartStop = new Button { ID = "StartStop" };
            this.StartStop.Click += this.StartStop_Click;
            ((IParserAccessor)this).AddParsedSubObject(this.StartStop);
        }
    }
}
