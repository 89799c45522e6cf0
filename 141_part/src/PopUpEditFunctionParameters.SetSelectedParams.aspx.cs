/*
 * On OK, URL-encodes the text box value, turns each percent sign into a hash, passes it to the
 * parent page's setSelectedParams and closes the popup.
 */
using System;
using System.Web.UI;
using HouseBaseData;

public partial class Panels_Computer_Assistants_Calendar_PopUpEditFunctionParameters : Visi2PageBase
{
    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "parent.setSelectedParams('" + Visi2Helper.UrlEncode(TextBoxP1.Text).Replace("%", "#") + "'); parent.hidePopUp();", true);
    }
}
