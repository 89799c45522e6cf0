namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/Slider.ascx (029_ASP/src/UserControls/Slider.ascx),
    /// which the generated media matrix pop-up (079) names as a type; built here from that markup and served
    /// precompiled.
    /// </summary>
    public class usercontrols_slider_ascx : global::UserControls_Slider
    {
        public usercontrols_slider_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Slider.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.ButtonClick = new Button { ID = "ButtonClick", CssClass = "slider-buttonclick" };
            this.ButtonClick.Click += this.ButtonClick_OnClick;
            this.HiddenFieldLeftButtonUrl = new HiddenField { ID = "HiddenFieldLeftButtonUrl" };
            this.HiddenFieldRightButtonUrl = new HiddenField { ID = "HiddenFieldRightButtonUrl" };
            this.ActValue = new HiddenField { ID = "ActValue" };
            this.SpanLeftButtonIcon = new HtmlGenericControl("span") { ID = "SpanLeftButtonIcon" };
            this.DivLeftButton = Div("DivLeftButton", "slider-leftbutton", this.SpanLeftButtonIcon);
            this.DivProgress = Div("DivProgress", "slider-progress");
            this.DivDisplay = Div("DivDisplay", "slider-display noselect");
            this.DivContainer = Div("DivContainer", "slider-container", this.DivProgress, this.DivDisplay);
            this.SpanRightButtonIcon = new HtmlGenericControl("span") { ID = "SpanRightButtonIcon" };
            this.DivRightButton = Div("DivRightButton", "slider-rightbutton", this.SpanRightButtonIcon);

            var buttonPanel = new UpdatePanel { UpdateMode = UpdatePanelUpdateMode.Conditional };
            buttonPanel.ContentTemplate = new CompiledTemplateBuilder(container => container.Controls.Add(this.ButtonClick));
            this.DivSlider = Div("DivSlider", "slider-maincontainer");
            this.DivSlider.Attributes["style"] = "white-space:nowrap; text-align: initial;position: relative";
            ControlCollection slider = this.DivSlider.Controls;
            slider.Add(new LiteralControl("<div style=\"display:none\">"));
            slider.Add(buttonPanel);
            slider.Add(this.HiddenFieldLeftButtonUrl);
            slider.Add(this.HiddenFieldRightButtonUrl);
            slider.Add(new LiteralControl("</div><div id=\"DivActValue\" class=\"slider-actvalue\">"));
            slider.Add(this.ActValue);
            slider.Add(new LiteralControl("</div>"));
            slider.Add(this.DivLeftButton);
            slider.Add(this.DivContainer);
            slider.Add(this.DivRightButton);

            var panel = new UpdatePanel { UpdateMode = UpdatePanelUpdateMode.Conditional };
            panel.ContentTemplate = new CompiledTemplateBuilder(container => container.Controls.Add(this.DivSlider));
            ((IParserAccessor)this).AddParsedSubObject(panel);
        }

        private static HtmlGenericControl Div(string id, string cssClass, params Control[] children)
        {
            var div = new HtmlGenericControl("div") { ID = id };
            div.Attributes["class"] = cssClass;
            foreach (Control child in children)
            {
                div.Controls.Add(child);
            }
            return div;
        }
    }

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/MediaEntry.ascx (083_ASP/src/MediaEntry.ascx), which
    /// the generated media matrix pop-up (079) names as a type; built here from that markup and served
    /// precompiled.
    /// </summary>
    public class usercontrols_mediaentry_ascx : global::UserControls_MediaEntry
    {
        public usercontrols_mediaentry_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/MediaEntry.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.divsymbol = Div("divsymbol", "symbol");
            this.divsymboltext = Div("divsymboltext", "symboltext");
            this.divsymboltext2 = Div("divsymboltext2", "symboltext2");
            this.divsymboltext2.Attributes["style"] = "display:none";
            this.divtitle = Div("divtitle", "title");
            this.divsubtitle = Div("divsubtitle", "subtitle");
            this.divsubsubtitle = Div("divsubsubtitle", "subsubtitle");
            this.divsmallsymbol = Div("divsmallsymbol", "smallsymbol");
            this.divmain = Div("divmain", "mediaentry");
            foreach (Control child in new Control[] { this.divsymbol, this.divsymboltext, this.divsymboltext2, this.divtitle, this.divsubtitle, this.divsubsubtitle, this.divsmallsymbol })
            {
                this.divmain.Controls.Add(child);
            }
            ((IParserAccessor)this).AddParsedSubObject(this.divmain);
        }

        private static HtmlGenericControl Div(string id, string cssClass)
        {
            var div = new HtmlGenericControl("div") { ID = id };
            div.Attributes["class"] = cssClass;
            return div;
        }
    }
}
