namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/Config/ConfigTabsControl.ascx
    /// (178_ASP/src/ConfigTabsControl.ascx), which the Config master page names as a type; built
    /// here from that markup and served precompiled.
    /// </summary>
    public class usercontrols_config_configtabscontrol_ascx : global::UserControls_Config_ConfigTabsControl
    {
        public usercontrols_config_configtabscontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigTabsControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            IParserAccessor parser = this;
            this.BackAds = new HiddenField { ID = "BackAds" };
            parser.AddParsedSubObject(this.BackAds);

            HtmlGenericControl main = new HtmlGenericControl("div");
            this.DivMain = main;
            main.ID = "DivMain";
            main.Attributes["class"] = "config";
            main.Controls.Add(new LiteralControl("<div id=\"tabs\" data-currenttab=\"0\" style=\"position:relative\"><ul>"));
            this.PlaceHolderLiEntries = new PlaceHolder { ID = "PlaceHolderLiEntries" };
            main.Controls.Add(this.PlaceHolderLiEntries);
            main.Controls.Add(new LiteralControl("</ul>"));
            this.PlaceHolderContent = new PlaceHolder { ID = "PlaceHolderContent" };
            main.Controls.Add(this.PlaceHolderContent);
            main.Controls.Add(new LiteralControl("</div>"));
            parser.AddParsedSubObject(main);
        }
    }
}
