/*
 * Each load refills the pop-up's dropdown from the page, variable name and two linked values, then
 * labels it with the variable name's last underscore part; an empty page value skips both.
 */
using System;
using System.Web.Profile;
using ASP;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses2;
using System.Collections.Generic;
using InterfacesAndClasses;

// ReSharper disable ArrangeThisQualifier
public partial class Panels_Computer_FunctionWizards_HelperPopUp : UserControl
{
	protected void Page_Load(object sender, EventArgs e)
    {
        this.LoadContentBasedOnType();
    }

    private void LoadContentBasedOnType(string something = "")
    {
        // Page_Load passes nothing, so these panels appear only when a caller passes a non-empty
        // string.
        if (!string.IsNullOrEmpty(something))
        {
            this.ContentBlocker.Visible = true;
            this.PopUpSimple.Visible = true;
        }

        if (!string.IsNullOrEmpty(SelectedPage.Value))
        {
	        if (PopUpDropDown.Items.Count > 0)
	        {
		        // Clearing first avoids duplicated choices on repeated loads.
		        this.PopUpDropDown.Items.Clear();
	        }
			this.PopUpDropDown.Items.AddRange(ScriptHelper.GetHlpWindowChoice(SelectedPage.Value, SelectedVarName.Value, "", this.SelectedLinkedValue.Value, this.SelectedLinkedValue2.Value));
            // "a_b_c" gives "c"; without an underscore, -1 + 1 keeps the whole name.
            this.DescriptionLabel.Text = SelectedVarName.Value.Substring(this.SelectedVarName.Value.LastIndexOf('_') + 1);
        }
    }
}
