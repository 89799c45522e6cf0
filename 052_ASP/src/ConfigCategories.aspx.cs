using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Collections.Generic;
using HouseBaseData.Controls.Identity;

/// <summary>
/// Panel for managing categories for identities.
/// </summary>
public partial class Panels_Computer_Assistants_IdentityManagement_ConfigCategories : Visi2PageBase {
    /// <summary>
    /// Initialize page.
    /// </summary>
    /// <param name="sender">event sender</param>
    /// <param name="e">event argument</param>
    protected void Page_Load(object sender, EventArgs e) {
        SecurityHelper.CheckRight("Identity_Show");
        bool showConfig = true;
        if (!SecurityHelper.HasRight("Identity_Prg")) {
            // Hides the new-category row for view-only users; the click handler checks the edit
            // right again.
            ConfigrowNewEntry.Visible = false;
            showConfig = false;
        }
        ConfigTokenTab.HideSaveButton = true;
        //read catagories
        foreach(KeyValuePair<string,string> categorykeyvalue in HBIdentities.GetCategories())
        {
            // Controls are recreated on every load, so a category added on a postback shows on the
            // following request.
            CategoryAndAttributeControl ctrl=(CategoryAndAttributeControl)LoadControl("~/Panels/Computer/Assistants/IdentityManagement/CategoryAndAttributeControl.ascx");
            ctrl.Category=categorykeyvalue.Key;
            ctrl.CategoryValue=categorykeyvalue.Value;
            CategoryPlaceHolder.Controls.Add(ctrl);
        }
    }

    /// <summary>
    /// Create new entry.
    /// </summary>
    /// <param name="sender">event sender</param>
    /// <param name="e">event argument</param>
    protected void NewEntry_OnClick(object sender, EventArgs e) {
        SecurityHelper.CheckRight("Identity_Prg");
        // Any failure from SetCategory is dropped silently and the user gets no message.
        try{HBIdentities.SetCategory(TextBoxNewKey.Text, TextBoxNewValue.Text);}
        catch(Exception){}
    }
} // end of class Panels_Computer_Assistants_IdentityManagement_ConfigCategories
