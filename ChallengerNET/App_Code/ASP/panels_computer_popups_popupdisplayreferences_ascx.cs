namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx
    /// (075_part/src/PopUpDisplayReferences.ascx), which the common tab names as a type; built here
    /// from that markup (its texts from the global resources) and served precompiled.
    /// </summary>
    public class panels_computer_popups_popupdisplayreferences_ascx : global::Panels_Computer_PopUps_PopUpDisplayReferences
    {
        public panels_computer_popups_popupdisplayreferences_ascx()
        {
            this.AppRelativeVirtualPath = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            IParserAccessor parser = this;
            this.ContentBlocker = new Panel { ID = "ContentBlocker", CssClass = "contentBlocker", Visible = false };
            this.AniamtedLoading = new HtmlImage { ID = "AniamtedLoading", Alt = "", Src = "~/Theme/Symbols/loading_animated.gif" };
            this.AniamtedLoading.Attributes["style"] = "width: 80px; height: 80px; opacity: 0.5; margin: auto; position: absolute; top: 0; left: 0; bottom: 0; right: 0;";
            this.PopUpSimple = new Panel { ID = "PopUpSimple", CssClass = "popup", Width = Unit.Pixel(650), Height = Unit.Pixel(500), Visible = false };
            this.PopUpTitle = new Label { ID = "PopUpTitle", Text = Text("REFERENCES") };
            this.DescriptionLabel = new Label { ID = "DescriptionLabel", Text = Text("POPUP_REFERENCE") };
            this.DescriptionLabel2 = new Label { ID = "DescriptionLabel2", Text = ":" };
            this.PlaceHolderLinks = new PlaceHolder { ID = "PlaceHolderLinks" };
            this.DiscardClicked = new global::ASP.usercontrols_button_ascx();
            this.DiscardClicked.InitializeAsUserControl(this.Page);
            this.DiscardClicked.ID = "DiscardClicked";
            this.DiscardClicked.Color = "Red";
            this.DiscardClicked.Width = 105;
            this.DiscardClicked.CausesValidation = false;
            this.DiscardClicked.Text = Text("CLOSE");
            this.DiscardClicked.Tooltip = Text("CLOSE");
            this.DiscardClicked.Click += this.DiscardClicked_OnClick;

            ControlCollection popUp = this.PopUpSimple.Controls;
            popUp.Add(new LiteralControl("<div class=\"popup-Title\">"));
            popUp.Add(this.PopUpTitle);
            popUp.Add(new LiteralControl("</div><div class=\"popup-Content\"><div class=\"popup-Description\"><b>"));
            popUp.Add(this.DescriptionLabel);
            popUp.Add(this.DescriptionLabel2);
            popUp.Add(new LiteralControl("</b></div><div style=\"clear: both\"></div><div class=\"popup-Right\"><div style=\"width: 630px; height: 350px; overflow-y: auto;overflow-x:hidden\">"));
            popUp.Add(this.PlaceHolderLinks);
            popUp.Add(new LiteralControl("</div></div></div><div class=\"popup-Button-Container\"><div class=\"popup-Cancel\">"));
            popUp.Add(this.DiscardClicked);
            popUp.Add(new LiteralControl("</div></div>"));

            parser.AddParsedSubObject(this.ContentBlocker);
            parser.AddParsedSubObject(new LiteralControl("<div class=\"popup loading\" style=\"display: none;background-color: transparent;\"><div style=\"background-color: transparent; position: absolute\"></div>"));
            parser.AddParsedSubObject(this.AniamtedLoading);
            parser.AddParsedSubObject(new LiteralControl("</div>"));
            parser.AddParsedSubObject(this.PopUpSimple);
        }

        private string Text(string key)
        {
            return System.Convert.ToString(GetGlobalResourceObject("Resource", key), System.Globalization.CultureInfo.CurrentCulture);
        }
    }
}
