namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class of ~/UserControls/AnimatedListElements.ascx, which the graph control
    /// (094) names as a type and which has neither markup nor a generated class in the tree: the
    /// plainest markup for what its code-behind (083_ASP/src/AnimatedListElements.ascx.cs) uses:
    /// the selected element, the list's panels with the place of its elements, and the button that
    /// posts a choice back (ButtonClick_OnClick). Served precompiled.
    /// </summary>
    public class usercontrols_animatedlistelements_ascx : global::UserControls_AnimatedListElements
    {
        public usercontrols_animatedlistelements_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/AnimatedListElements.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.ActValue = new HiddenField { ID = "ActValue" };
            this.MainPanel = new Panel { ID = "MainPanel", CssClass = "AnimatedList" };
            this.ElementPanel = new Panel { ID = "ElementPanel", CssClass = "AnimatedListElements" };
            this.PlaceHolderElements = new PlaceHolder { ID = "PlaceHolderElements" };
            Button buttonClick = new Button { ID = "ButtonClick" };
            buttonClick.Attributes["style"] = "display:none;";
            buttonClick.Click += this.ButtonClick_OnClick;
            this.ElementPanel.Controls.Add(this.PlaceHolderElements);
            this.MainPanel.Controls.Add(this.ElementPanel);
            ((IParserAccessor)this).AddParsedSubObject(this.ActValue);
            ((IParserAccessor)this).AddParsedSubObject(this.MainPanel);
            ((IParserAccessor)this).AddParsedSubObject(buttonClick);
        }
    }
}
