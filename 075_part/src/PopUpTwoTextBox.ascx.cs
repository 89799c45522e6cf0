/*
 * A pop-up user control with two labelled text boxes, whose designer controls are exposed through
 * properties so a host page can set the title, descriptions, button captions and input text. Save
 * only forwards the click to EventSaveClicked subscribers and neither hides nor clears the pop-up.
 * Discard clears both boxes and hides the pop-up together with its blocker panel.
 */
using System;

    public partial class Panels_Computer_PopUps_PopUpTwoTextBox : System.Web.UI.UserControl
    {

        protected System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
        protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }

        public event EventHandler EventSaveClicked;

        public UserControls_Button SaveControl
        {
            get { return SaveClicked; }
        }

        /// <summary>
        /// The setter shows or hides the blocker and the pop-up together. The getter reads only
        /// PopUpSimple.
        /// </summary>
        public bool PopUpVisible
        {
            get { return PopUpSimple.Visible; }
            set
            {
                ContentBlocker.Visible = value;
                PopUpSimple.Visible = value;
            }
        }

        public string OkText
        {
            set { SaveClicked.Text = value; }
        }

        public string DiscardText
        {
            set { DiscardClicked.Text = value; }
        }

        public string TextBoxText
        {
            get { return InputTextbox.Text; }
            set { InputTextbox.Text = value; }
        }
        public string TextBoxText2
        {
            get { return InputTextboxTwo.Text; }
            set { InputTextboxTwo.Text = value; }
        }
        public string Title
        {
            get { return PopUpTitle.Text; }
            set { PopUpTitle.Text = value; }
        }

        public string Description
        {
            get { return DescriptionLabel.Text; }
            set { DescriptionLabel.Text = value; }
        }

        public string Description2
        {
            get { return DescriptionLabelTwo.Text; }
            set { DescriptionLabelTwo.Text = value; }
        }

        protected void SaveClicked_OnClick(object sender, EventArgs e)
        {
            // With no subscriber, the click does nothing. The pop-up stays open, so a handler must
            // set PopUpVisible to false itself.
            if (EventSaveClicked != null)
            {
                EventSaveClicked(sender, e);
            }
        }

        protected void DiscardClicked_OnClick(object sender, EventArgs e)
        {
            // Clearing both boxes before hiding means the next showing starts empty unless the
            // host sets the text again.
            InputTextbox.Text = string.Empty;
            InputTextboxTwo.Text = string.Empty;
            PopUpVisible = false;
        }
    }
