namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/IconSelecter.ascx (094_part/src/IconSelecter.ascx),
    /// which the visualisation tab names as a type; built here from that markup and served precompiled.
    /// </summary>
    public class usercontrols_iconselecter_ascx : global::UserControls_IconSelecter
    {
        public usercontrols_iconselecter_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/IconSelecter.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            IParserAccessor parser = this;
            this.IconPreview = new HtmlGenericControl("div") { ID = "IconPreview" };
            this.IconPreview.Attributes["class"] = "iconPreview mr-3";
            this.SelectIcon = new global::ASP.usercontrols_bootstrapbutton_ascx();
            this.SelectIcon.InitializeAsUserControl(this.Page);
            this.SelectIcon.ID = "SelectIcon";
            this.SelectIcon.Icon = "tmi-threedots";
            this.SelectIcon.ClientClick = "$('.iconMainPanel').data('triggerSelector',$(this));$('.iconMainPanel').fadeIn()";
            this.SelectedIcon = new HiddenField { ID = "SelectedIcon" };
            this.PopUp = new global::ASP.usercontrols_iconselecterpopup_ascx();
            this.PopUp.InitializeAsUserControl(this.Page);
            this.PopUp.ID = "PopUp";

            parser.AddParsedSubObject(new LiteralControl("<div>"));
            parser.AddParsedSubObject(this.IconPreview);
            parser.AddParsedSubObject(new LiteralControl("<div class=\"selectIcon\">"));
            parser.AddParsedSubObject(this.SelectIcon);
            parser.AddParsedSubObject(new LiteralControl("<div class=\"hiddenSelectedIcon\">"));
            parser.AddParsedSubObject(this.SelectedIcon);
            parser.AddParsedSubObject(new LiteralControl("</div></div></div>"));
            parser.AddParsedSubObject(this.PopUp);
        }
    }
}
