namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class of ~/UserControls/Config/PrgEditControl.ascx, which the pages name as a
    /// type and which has neither markup nor a generated class in the tree: the plainest markup
    /// for what its code-behind declares (092_ASP/src/UserControls_Config_PrgEditControl.cs): the
    /// program's text box with the function icons above it and, on the right, the assistant, buy,
    /// test and default buttons. Served precompiled.
    /// </summary>
    public class usercontrols_config_prgeditcontrol_ascx : global::UserControls_Config_PrgEditControl
    {
        public usercontrols_config_prgeditcontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/Config/PrgEditControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.DivContainer = Div("DivContainer", "position:relative");

            this.ImagePanel = new Panel { ID = "ImagePanel" };
            this.FunctionImages = new PlaceHolder { ID = "FunctionImages" };
            this.ImagePanel.Controls.Add(this.FunctionImages);
            this.DivContainer.Controls.Add(this.ImagePanel);

            this.Prg = new TextBox { ID = "Prg", TextMode = TextBoxMode.MultiLine, Rows = 10, Columns = 60 };
            this.Prg.TextChanged += this.Prg_OnTextChanged;
            this.DivContainer.Controls.Add(this.Prg);
            this.UpdateOverlayButton = new Button { ID = "UpdateOverlayButton" };
            this.UpdateOverlayButton.Style["display"] = "none";
            this.UpdateOverlayButton.Click += this.UpdateOverlayButton_OnClick;
            this.DivContainer.Controls.Add(this.UpdateOverlayButton);

            this.RightPanel = Div("RightPanel", "display:inline-block;vertical-align:top");
            this.ButtonAssitant = NewButton("ButtonAssitant");
            this.RightPanel.Controls.Add(this.ButtonAssitant);
            this.ButtonBuy = NewButton("ButtonBuy");
            ((global::UserControls_Button)this.ButtonBuy).Click += this.ButtonBuy_OnClick;
            this.RightPanel.Controls.Add(this.ButtonBuy);
            this.DivTest = Div("DivTest", null);
            this.ButtonTest = NewButton("ButtonTest");
            ((global::UserControls_Button)this.ButtonTest).Click += this.ButtonTestClicked;
            this.DivTest.Controls.Add(this.ButtonTest);
            this.RightPanel.Controls.Add(this.DivTest);
            this.DivDefault = Div("DivDefault", null);
            this.ButtonDefault = NewButton("ButtonDefault");
            ((global::UserControls_Button)this.ButtonDefault).Click += this.ButtonDefault_Click;
            this.DivDefault.Controls.Add(this.ButtonDefault);
            this.RightPanel.Controls.Add(this.DivDefault);
            this.DivContainer.Controls.Add(this.RightPanel);

            ((IParserAccessor)this).AddParsedSubObject(this.DivContainer);
        }

        private static HtmlGenericControl Div(string id, string style)
        {
            HtmlGenericControl div = new HtmlGenericControl("div");
            div.ID = id;
            if (style != null)
            {
                div.Attributes["style"] = style;
            }
            return div;
        }

        private usercontrols_button_ascx NewButton(string id)
        {
            usercontrols_button_ascx button = new usercontrols_button_ascx();
            button.InitializeAsUserControl(this.Page);
            button.ID = id;
            button.Width = 100;
            button.Height = 40;
            return button;
        }
    }
}
