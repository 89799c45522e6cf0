namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/BootstrapButton.ascx
    /// (029_ASP/src/BootstrapButton.ascx), which the pages and PopUpMap2.master name as a type;
    /// built here from that markup and served precompiled.
    /// </summary>
    public class usercontrols_bootstrapbutton_ascx : global::UserControls_BootstrapButton
    {
        public usercontrols_bootstrapbutton_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/BootstrapButton.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            HtmlGenericControl button = new HtmlGenericControl("div");
            this.bootbtn = button;
            button.ID = "bootbtn";
            button.Attributes["class"] = "min-w-100 bootstrapBtn";
            button.Controls.Add(new LiteralControl("<div class=\"inline-center noselect\">"));
            HtmlGenericControl icon = new HtmlGenericControl("div");
            this.iconDiv = icon;
            icon.ID = "iconDiv";
            icon.Attributes["class"] = "iconDiv";
            button.Controls.Add(icon);
            HtmlGenericControl span = new HtmlGenericControl("div");
            this.spanDiv = span;
            span.ID = "spanDiv";
            span.Attributes["class"] = "spanDiv";
            this.TextLabel = new Label { ID = "TextLabel", CssClass = "spanDivLabel" };
            span.Controls.Add(this.TextLabel);
            button.Controls.Add(span);
            button.Controls.Add(new LiteralControl("</div>"));
            ((IParserAccessor)this).AddParsedSubObject(button);
        }
    }
}
