/*
 * User control pairing a picture text box with a select button whose client-side click passes the
 * box's client ID to showIconChooser; the box is made read-only only when resolving its current
 * value succeeds.
 */
using System;
using System.Web.UI;

public partial class UserControls_Config_IconChooserControl : System.Web.UI.UserControl
{
    private string _filename;

    /// <summary>
    /// Text displayed on select button
    /// </summary>
    public string SelectButtonText { get; set; }

    public string Picture
    {
        get { return TextBoxPicture.Text; }
        set { TextBoxPicture.Text = value; }
    }

    public string Filename
    {
        get { return _filename; }
        set { _filename = value; }
    }

    public System.Web.UI.WebControls.TextBox IconTextBox
    {
        get { return TextBoxPicture; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        try
        {
            // If this call throws, the catch still wires the button but skips the read-only
            // attribute, leaving the box editable.
            SmartIconHelper.GetIconFullPath(Picture);

            this.ButtonSelect.OnClientClick =
                "return showIconChooser('" + this.TextBoxPicture.ClientID + "');"; //using client id here
            this.TextBoxPicture.Attributes.Add("readonly", "readonly");
        }
        catch (Exception)
        {
            this.ButtonSelect.OnClientClick =
                "return showIconChooser('" + this.TextBoxPicture.ClientID + "');"; //using client id here
        }
        finally
        {
            if (!string.IsNullOrEmpty(this.SelectButtonText))
            {
                // Width grows 15 units per character, e.g. a 6-letter caption gives 90.
                this.ButtonSelect.Width = this.SelectButtonText.Length * 15;
                this.ButtonSelect.Text = this.SelectButtonText;
            }
        }
    }
}
