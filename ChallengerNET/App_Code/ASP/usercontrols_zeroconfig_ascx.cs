namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class of ~/UserControls/ZeroConfig/NewDeviceControl.ascx, which has neither
    /// markup nor a generated class in the tree: the plainest markup for what its code-behind
    /// declares (054_UserControls/src/UserControls/ZeroConfig/NewDeviceControl.ascx.custom.cs): the
    /// picture, header, title, footer and info of one new device and its configure button.
    /// Served precompiled.
    /// </summary>
    public class usercontrols_zeroconfig_newdevicecontrol_ascx : global::UserControls.ZeroConfig.UserControls_ZeroConfig_NewDeviceControl
    {
        public usercontrols_zeroconfig_newdevicecontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/ZeroConfig/NewDeviceControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.ImagePic = new Image { ID = "ImagePic" };
            this.DivHeader = new HtmlGenericControl("div") { ID = "DivHeader" };
            this.DivTitle = new HtmlGenericControl("div") { ID = "DivTitle" };
            this.DivFooter = new HtmlGenericControl("div") { ID = "DivFooter" };
            this.DivInfo = new HtmlGenericControl("div") { ID = "DivInfo" };
            this.ButtonConfig = new usercontrols_button_ascx { ID = "ButtonConfig", Width = 40, Height = 40, Symbol = "tmi-settings" };
            this.ButtonConfig.Click += this.ButtonConfig_OnClick;
            foreach (Control control in new Control[] { this.ImagePic, this.DivHeader, this.DivTitle, this.DivFooter, this.DivInfo, this.ButtonConfig })
            {
                ((IParserAccessor)this).AddParsedSubObject(control);
            }
        }
    }

    /// <summary>
    /// The control class of ~/UserControls/ZeroConfig/NewNumberedDeviceControl.ascx, which has
    /// neither markup nor a generated class in the tree: the plainest markup for what its
    /// code-behind declares (054_UserControls/src/UserControls/ZeroConfig/NewNumberedDeviceControl.ascx.custom.cs):
    /// the device number box and its configure button. Served precompiled.
    /// </summary>
    public class usercontrols_zeroconfig_newnumbereddevicecontrol_ascx : global::UserControls.ZeroConfig.UserControls_ZeroConfig_NewNumberedDeviceControl
    {
        public usercontrols_zeroconfig_newnumbereddevicecontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/ZeroConfig/NewNumberedDeviceControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.ImagePic = new Image { ID = "ImagePic" };
            this.DivHeader = new HtmlGenericControl("div") { ID = "DivHeader" };
            this.TextBoxDeviceNumber = new TextBox { ID = "TextBoxDeviceNumber" };
            this.DivInfo = new HtmlGenericControl("div") { ID = "DivInfo" };
            this.ButtonConfig = new usercontrols_button_ascx { ID = "ButtonConfig", Width = 40, Height = 40, Symbol = "tmi-settings" };
            this.ButtonConfig.Click += this.ButtonConfig_OnClick;
            foreach (Control control in new Control[] { this.ImagePic, this.DivHeader, this.TextBoxDeviceNumber, this.DivInfo, this.ButtonConfig })
            {
                ((IParserAccessor)this).AddParsedSubObject(control);
            }
        }
    }
}
