namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/Config/FloatControl.ascx
    /// (092_ASP/src/FloatControl.ascx), which the pages name as a type; built here from that markup
    /// and served precompiled.
    /// </summary>
    public class usercontrols_config_floatcontrol_ascx : global::UserControls_Config_FloatControl
    {
        public usercontrols_config_floatcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Config/FloatControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            TextBox textBox = new TextBox { ID = "TextBox", Width = System.Web.UI.WebControls.Unit.Pixel(80) };
            textBox.Attributes["style"] = "text-align:right";
            this.TextBox = textBox;
            this.LabelUnit = new Label { ID = "LabelUnit" };
            ((IParserAccessor)this).AddParsedSubObject(textBox);
            ((IParserAccessor)this).AddParsedSubObject(new LiteralControl("\r\n"));
            ((IParserAccessor)this).AddParsedSubObject(this.LabelUnit);
        }
    }
}
