/*
 * Lists each language found by HBLanguage as a press button and marks the panel's current language
 * as pressed. On a click it stores the chosen code as the panel's ActualLanguage, then sends the
 * top window to /Visi2.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Systems;

public partial class Panels_Computer_Main_PopUpLanguage : Visi2PageBase
{
    private Visi2Helper _visi2Helper;

    protected void Page_Load(object sender, EventArgs e)
    {
        _visi2Helper = new Visi2Helper(this.Request);

        InitLanguages();
    }

    private void InitLanguages()
    {
        // Buttons are rebuilt on every request, postbacks included, so their Click handlers exist
        // when the postback event is raised.
        foreach (var lang in HBLanguage.FindAll())
        {
            InsertLanguageButton(lang.TwoLetterLanguage, lang.DisplayName);
        }

        if (!IsPostBack)
        {
            // For example, three languages give 85 + 3 × 40 = 205 pixels of height.
            int height = 85 + 40 * divbuttons.Controls.Count;
            string js = "parent.resizeMainPopUp(" + 175 + ", " + height + ", null," + 60 + ");";
            this.ClientScript.RegisterStartupScript(GetType(), "ResizePopUp", js, true);            
        }
    }

    private void InsertLanguageButton(string twoLetterLanguage, string desc)
    {
        UserControls_Button button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        button.Type = "Press";
        button.Width = 150;
        button.Height = 40;
        button.Text = desc + " (" + twoLetterLanguage + ")";
        button.Pressed = _visi2Helper.ActualLanguage.Equals(twoLetterLanguage, StringComparison.InvariantCultureIgnoreCase);
        button.Click += LanguageButtonClick;

        divbuttons.Controls.Add(button);
    }

    private void LanguageButtonClick(object sender, EventArgs e)
    {
        UserControls_Button button = (UserControls_Button)((Control)sender).Parent;
        // Takes the two characters after the first parenthesis of the label built above, so
        // Deutsch (de) gives de.
        string twoLetterLanguage = button.Text.Substring(button.Text.IndexOf("(") + 1, 2);

        _visi2Helper.SetPanelParameter("ActualLanguage", twoLetterLanguage);

        this.ClientScript.RegisterStartupScript(GetType(), String.Empty, "top.location.href = '/Visi2';", true);
    }
}
