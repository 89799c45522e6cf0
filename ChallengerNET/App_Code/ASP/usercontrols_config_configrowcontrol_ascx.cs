namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/Config/ConfigRowControl.ascx
    /// (092_ASP/src/configrowcontrol.ascx), which the pages name as a type; built here from that
    /// markup and served precompiled.
    /// </summary>
    public class usercontrols_config_configrowcontrol_ascx : global::UserControls_Config_ConfigRowControl
    {
        public usercontrols_config_configrowcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigRowControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            IParserAccessor parser = this;
            parser.AddParsedSubObject(new LiteralControl("<tr>"));

            HtmlTableCell title = new HtmlTableCell("td");
            this.TdTitle = title;
            title.ID = "TdTitle";
            this.LiteralTitle = new Literal { ID = "LiteralTitle" };
            this.LiteralSubtitle = new Literal { ID = "LiteralSubtitle" };
            this.PlaceHolderHeader = new PlaceHolder { ID = "PlaceHolderHeader" };
            title.Controls.Add(new LiteralControl("<span style=\"font-weight:bold\">"));
            title.Controls.Add(this.LiteralTitle);
            title.Controls.Add(new LiteralControl("</span><br /><span style=\"font-size:x-small\">"));
            title.Controls.Add(this.LiteralSubtitle);
            title.Controls.Add(new LiteralControl("</span><div style=\"float:right;bottom:5px\">"));
            title.Controls.Add(this.PlaceHolderHeader);
            title.Controls.Add(new LiteralControl("</div>"));
            parser.AddParsedSubObject(title);

            parser.AddParsedSubObject(new LiteralControl("<td style=\"border:0\"></td>"));

            HtmlTableCell content = new HtmlTableCell("td");
            this.TdContent = content;
            content.ID = "TdContent";
            this.placeHolderContent = new PlaceHolder { ID = "placeHolderContent" };
            content.Controls.Add(this.placeHolderContent);
            parser.AddParsedSubObject(content);

            parser.AddParsedSubObject(new LiteralControl("</tr>"));
        }
    }
}
