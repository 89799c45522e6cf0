namespace ASP
{
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class of ~/UserControls/AnimatedListElements.ascx, which has neither markup nor a
    /// generated class in the tree: the plainest markup for what its code-behind declares
    /// (083_ASP/src/AnimatedListElements.ascx.cs): the list panel holding the element panel with the
    /// placeholder the elements are added to, the hidden field holding the selected element, and the
    /// button the list posts back with. Served precompiled.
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
            this.MainPanel = new Panel { ID = "MainPanel", CssClass = "AnimatedList" };
            this.ElementPanel = new Panel { ID = "ElementPanel", CssClass = "AnimatedList_Elements" };
            this.PlaceHolderElements = new PlaceHolder { ID = "PlaceHolderElements" };
            this.ActValue = new HiddenField { ID = "ActValue" };
            this.ButtonClick = new Button { ID = "ButtonClick" };
            this.ButtonClick.Style["display"] = "none";
            this.ButtonClick.Click += this.ButtonClick_OnClick;
            this.ElementPanel.Controls.Add(this.PlaceHolderElements);
            this.MainPanel.Controls.Add(this.ElementPanel);
            this.MainPanel.Controls.Add(this.ActValue);
            this.MainPanel.Controls.Add(this.ButtonClick);
            this.Controls.Add(this.MainPanel);
        }
    }
}
