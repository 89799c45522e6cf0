namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/Button.ascx (029_ASP/src/UserControls/
    /// Button.ascx), which the pages name as a type; built here from that markup and served
    /// precompiled (bin/usercontrols_button.ascx.compiled).
    /// </summary>
    public class usercontrols_button_ascx : global::UserControls_Button
    {
        public usercontrols_button_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Button.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.BuildControlTree();
        }

        private void BuildControlTree()
        {
            HtmlGenericControl container = new HtmlGenericControl("span");
            this.ButtonContainerSpan = container;
            container.ID = "ButtonContainerSpan";

            ImageButton imageButton = new ImageButton();
            this.ImageButton = imageButton;
            imageButton.ID = "ImageButton";
            imageButton.CssClass = "altavio-image-button";
            imageButton.Style["cursor"] = "pointer";
            imageButton.Click += this.ImageClick;

            HtmlGenericControl spanIcon = new HtmlGenericControl("span");
            this.SpanIcon = spanIcon;
            spanIcon.ID = "SpanIcon";

            HtmlGenericControl spanIconI = new HtmlGenericControl("i");
            this.SpanIconI = spanIconI;
            spanIconI.ID = "SpanIconI";

            spanIcon.Controls.Add(spanIconI);
            container.Controls.Add(imageButton);
            container.Controls.Add(spanIcon);
            ((IParserAccessor)this).AddParsedSubObject(container);
        }
    }
}
