/*
 * Fills a popup with one menu button per entry from GetLanguages and marks the current language as
 * pressed. A click stores the language code parsed from the button text as a panel parameter, then
 * closes the window. The buttons are rebuilt on every load, so their Click handlers exist again
 * when the postback event fires.
 */
using System;
using System.Web;
using System.Collections;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;

public partial class Panels_Computer_Main_PopUpLanguage : Visi2PageBase
{
    Visi2Helper visi2Helper;

    protected void Page_Load(object sender, EventArgs e)
    {
        this.visi2Helper = new Visi2Helper(this.Request);

        this.CreateButtons();
    }

    private void CreateButtons()
    {
        Hashtable languageMap = Visi2Helper.GetLanguages();

        foreach (DictionaryEntry entry in languageMap)
        {
            UserControls_Button button = (UserControls_Button)this.LoadControl("~/UserControls/Button.ascx");
            button.Type = "menu";
            button.Width = 150;
            button.Height = 40;
            // The key goes before the table markup and the value after it, and ButtonClicked later
            // parses the code back out of this same text.
            button.Text = ((string)entry.Key) + "</td><td align='right'>" + entry.Value + "</td></tr></table>";
            // A button is pressed when its entry's value equals the panel's ActualLanguage.
            if (this.visi2Helper.ActualLanguage == (string)entry.Value)
            {
                button.Pressed = true;
            }

            button.Click += new EventHandler(this.ButtonClicked);

            this.divbuttons.Controls.Add(button);
            HtmlGenericControl br = new HtmlGenericControl("br");
            this.divbuttons.Controls.Add(br);
        }
    }

    private void ButtonClicked(object sender, EventArgs e)
    {
        // The raised sender is the inner ImageButton, and its parent is the Button user control
        // that holds the text.
        UserControls_Button button = (UserControls_Button)((ImageButton)sender).Parent;
        // This takes the two characters after the first "(". For example, "English (en)" gives
        // "en", and text with no "(" gives its first two characters, because IndexOf returns -1.
        string playerLanguage = button.Text.Substring(button.Text.IndexOf("(") + 1, 2);
        this.visi2Helper.SetPanelParameter(Visi2Helper.LANGUAGE_TAG, playerLanguage);
        this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, "window.close();", true);
    }
}
