namespace ASP
{
    using System;
    using System.Web.UI;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/Panels/Computer/PopUps/PopUpOneTextBox.ascx
    /// (075_part/src/PopUpOneTextBox.ascx), which the generated status tab names as a type; built
    /// here from that markup (the blocker, then the pop-up with title, description, text box and
    /// the save and close buttons) and served precompiled.
    /// </summary>
    public class panels_computer_popups_popuponetextbox_ascx : global::Panels_Computer_PopUps_PopUpOneTextBox
    {
        public panels_computer_popups_popuponetextbox_ascx()
        {
            this.AppRelativeVirtualPath = "~/Panels/Computer/PopUps/PopUpOneTextBox.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.ContentBlocker = new Panel { ID = "ContentBlocker", CssClass = "contentBlocker", Visible = false };
            this.PopUpSimple = new Panel { ID = "PopUpSimple", CssClass = "popup", Visible = false };
            this.PopUpTitle = new Label { ID = "PopUpTitle" };
            this.DescriptionLabel = new Label { ID = "DescriptionLabel" };
            this.InputTextbox = new TextBox { ID = "InputTextbox", CssClass = "InputTextBox" };
            this.SaveClicked = PopUpTextBoxTree.Button("SaveClicked", "Green", this.SaveClicked_OnClick);
            this.DiscardClicked = PopUpTextBoxTree.Button("DiscardClicked", "Red", this.DiscardClicked_OnClick);
            PopUpTextBoxTree.Build(this, this.ContentBlocker, this.PopUpSimple, this.PopUpTitle, this.SaveClicked, this.DiscardClicked, this.DescriptionLabel, this.InputTextbox);
        }
    }

    /// <summary>
    /// The control class of ~/Panels/Computer/PopUps/PopUpTwoTextBox.ascx, which has neither
    /// markup nor a generated class in the tree: the plainest markup for what its code-behind
    /// declares (075_part/src/Panels_Computer_PopUps_PopUpTwoTextBox.cs), laid out as the one-text-box
    /// pop-up with a second description and text box. Served precompiled.
    /// </summary>
    public class panels_computer_popups_popuptwotextbox_ascx : global::Panels_Computer_PopUps_PopUpTwoTextBox
    {
        public panels_computer_popups_popuptwotextbox_ascx()
        {
            this.AppRelativeVirtualPath = "~/Panels/Computer/PopUps/PopUpTwoTextBox.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.ContentBlocker = new Panel { ID = "ContentBlocker", CssClass = "contentBlocker", Visible = false };
            this.PopUpSimple = new Panel { ID = "PopUpSimple", CssClass = "popup", Visible = false };
            this.PopUpTitle = new Label { ID = "PopUpTitle" };
            this.DescriptionLabel = new Label { ID = "DescriptionLabel" };
            this.InputTextbox = new TextBox { ID = "InputTextbox", CssClass = "InputTextBox" };
            this.DescriptionLabelTwo = new Label { ID = "DescriptionLabelTwo" };
            this.InputTextboxTwo = new TextBox { ID = "InputTextboxTwo", CssClass = "InputTextBox" };
            this.SaveClicked = PopUpTextBoxTree.Button("SaveClicked", "Green", this.SaveClicked_OnClick);
            this.DiscardClicked = PopUpTextBoxTree.Button("DiscardClicked", "Red", this.DiscardClicked_OnClick);
            PopUpTextBoxTree.Build(this, this.ContentBlocker, this.PopUpSimple, this.PopUpTitle, this.SaveClicked, this.DiscardClicked,
                this.DescriptionLabel, this.InputTextbox, this.DescriptionLabelTwo, this.InputTextboxTwo);
        }
    }

    /// <summary>
    /// The tree both text-box pop-ups share.
    /// </summary>
    internal static class PopUpTextBoxTree
    {
        public static usercontrols_button_ascx Button(string id, string color, EventHandler click)
        {
            var button = new usercontrols_button_ascx { ID = id, Color = color, Width = 105 };
            button.Click += click;
            return button;
        }

        /// <summary>
        /// The pop-up holds the title, then one row per description and text box pair, then the
        /// buttons.
        /// </summary>
        public static void Build(UserControl control, Panel blocker, Panel popUp, Label title, Control save, Control discard, params Control[] rows)
        {
            popUp.Controls.Add(new LiteralControl("<div class=\"popup-Title\">"));
            popUp.Controls.Add(title);
            popUp.Controls.Add(new LiteralControl("</div>"));
            for (int i = 0; i + 1 < rows.Length; i += 2)
            {
                popUp.Controls.Add(new LiteralControl("<div class=\"popup-Content\"><div class=\"popup-Description\"><b>"));
                popUp.Controls.Add(rows[i]);
                popUp.Controls.Add(new LiteralControl("</b></div><div class=\"popup-Right\">"));
                popUp.Controls.Add(rows[i + 1]);
                popUp.Controls.Add(new LiteralControl("</div></div>"));
            }
            popUp.Controls.Add(new LiteralControl("<div class=\"popup-Button-Container\"><div class=\"popup-Save\">"));
            popUp.Controls.Add(save);
            popUp.Controls.Add(new LiteralControl("</div><div class=\"popup-Cancel\">"));
            popUp.Controls.Add(discard);
            popUp.Controls.Add(new LiteralControl("</div></div>"));
            ((IParserAccessor)control).AddParsedSubObject(blocker);
            ((IParserAccessor)control).AddParsedSubObject(popUp);
        }
    }
}
