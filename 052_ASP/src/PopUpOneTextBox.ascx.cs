/*
 * Wraps a popup with a title, a description, one text box and save and discard buttons. Their
 * texts are exposed as properties and their clicks as events. Save raises EventSaveClicked when it
 * has subscribers, and only otherwise raises EventSaveClickedOneText with the text box contents.
 * The discard and text-change events are raised with a null sender and null arguments.
 */
using System;

using System.Web.UI;
using AjaxControlToolkit;
using Element_Library;
using HouseBaseData;
using Visi2;

public partial class Panels_Computer_PopUps_PopUpOneTextBox : System.Web.UI.UserControl
{
    public string Title
    {
        get { return LabelTitle.Text; }
        set { LabelTitle.Text = value; }
    }

    public string Description
    {
        get { return LabelDescription.Text; }
        set { LabelDescription.Text = value; }
    }

    public string TextBoxValue
    {
        get { return TextBox1.Text; }
        set { TextBox1.Text = value; }
    }

    public string OkText
    {
        get { return ButtonSave.Text; }
        set { ButtonSave.Text = value; }
    }

    public string DiscardText
    {
        get { return  ButtonDiscard.Text; }
        set { ButtonDiscard.Text = value; }
    }

    public event EventHandler EventSaveClicked;
    public event EventHandler<PopUpOneTextArgs> EventSaveClickedOneText;
    public event EventHandler EventDiscardClicked;
    public event EventHandler EventTextChanged; 
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    protected void ButtonDiscard_OnClick(object sender, EventArgs e)
    {
        if (EventDiscardClicked != null)
            EventDiscardClicked(null, null);
    }

    protected void ButtonSave_OnClick(object sender, EventArgs e)
    {
        // When both save events have subscribers, only EventSaveClicked fires, so its handler must
        // read TextBoxValue to get the text.
        if (EventSaveClicked != null)
            EventSaveClicked(null, null);
        else if (EventSaveClickedOneText != null)
            EventSaveClickedOneText(this, new PopUpOneTextArgs(TextBox1.Text));
    }

    /// <summary>
    /// Carries the text box contents as they were when save was clicked.
    /// </summary>
    public class PopUpOneTextArgs : EventArgs
    {
        public PopUpOneTextArgs(string text)
        {
            Text = text;
        }

        public string Text { get; set; }
    }

    protected void TextBox1_OnTextChanged(object sender, EventArgs e)
    {
        if (EventTextChanged != null)
            EventTextChanged(null, null);
    }
}
