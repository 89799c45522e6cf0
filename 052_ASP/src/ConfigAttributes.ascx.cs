/*
 * Edits the attribute key/value pairs of the identity named by the Identity query-string value,
 * with one row control per attribute. Page_Load builds a row for each key in the shared
 * HBIdentities.Attributes collection and fills in the identity's value for that key. Save writes
 * all rows back to both the shared collection and the identity, unless two rows have the same key.
 * Adding and deleting go through HBIdentities and then redirect to the current URL with
 * selectedTab set to 3, so the page rebuilds its rows from the stored data.
 */
using System;
using System.Collections.Generic;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;

using Resources;

public partial class Panels_Computer_Assistants_IdentityManagement_ConfigAttributes : System.Web.UI.UserControl
{
    // The controls are declared and built by the other half of this class,
    // Panels_Computer_Assistants_IdentityManagement_ConfigAttributes.cs.

    private HouseBaseData.Controls.Identity.HBIdentity _identity;

    protected void Page_Load(object sender, EventArgs e)
    {
        // Recreated on every request, postbacks included; Save and the click handlers depend on
        // this field having been set here.
        _identity = new HouseBaseData.Controls.Identity.HBIdentity(Request.QueryString["Identity"]);

        foreach (var kvp in HouseBaseData.Controls.Identity.HBIdentities.Attributes)
        {
            var atributeControl = (Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl)LoadControl("CategoryAndAttributeControl.ascx");
            // Save later reads keys and values back from the placeholder's children, so every
            // child must be this row type or its foreach cast throws.
            CategoryPlaceHolder.Controls.Add(atributeControl);
            atributeControl.Key = kvp.Key;
            string atributeValue;
            // When the identity has no value for this key, TryGetValue leaves atributeValue null
            // and the row gets null as its value.
            _identity.Attributes.TryGetValue(kvp.Key, out atributeValue);
            atributeControl.Value = atributeValue;
            atributeControl.SubTitle = Resource.CONFIG_IDENTITY_ATTRIBUTE_VALUE_DESC;
            
            atributeControl.DeleteClicked += CategoryControlOnDeleteClicked;
        }
    }

    public void Save()
    {
        List<string> savedKeys = new List<string>();

        bool keyAlreadyPresent = false;

        // One repeated key stops the scan; for example, two rows keyed "Color" make Save show the
        // error alert and write nothing.
        foreach (Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl duplicate in CategoryPlaceHolder.Controls)
        {
            if (!savedKeys.Contains(duplicate.Key))
                savedKeys.Add(duplicate.Key);
            else
            {
                keyAlreadyPresent = true;
                break;
            }
        }

        if (!keyAlreadyPresent)
        {
            Dictionary<string, string> attributes = new Dictionary<string, string>();

            foreach (Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl categoryAndAttributeControl in CategoryPlaceHolder.Controls)
            {
                // Add cannot hit a duplicate key here, because the scan above has ruled duplicates
                // out.
                attributes.Add(categoryAndAttributeControl.Key, categoryAndAttributeControl.Value);
            }

            // The same dictionary instance goes to both the shared collection and the identity.
            HouseBaseData.Controls.Identity.HBIdentities.Attributes = attributes;
            _identity.Attributes = attributes;
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_IDENTITY_ATTRIBUTE_MSG_SAVE_SUCCESS) + "');", true);

        }
        else
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_IDENTITY_ATTRIBUTE_MSG_SAVE_ERROR) + "');", true);
    }

    private void CategoryControlOnDeleteClicked(object sender, EventArgs eventArgs)
    {
        Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl oneOf = (Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl)sender;
        // If removal fails, only an alert is shown and there is no redirect, so the row stays on
        // the page.
        bool removed = new HouseBaseData.Controls.Identity.HBIdentities().RemoveAtribute(oneOf.Key);

        if (!removed)
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_IDENTITY_ATTRIBUTE_MSG_DELETE_ERROR) + "');", true);
            return;
        }
        // The redirect reloads the page, so the deleted row no longer appears.
        SwitchToThisTab();
    }

    protected void NewEntry_OnClick(object sender, EventArgs e)
    {
        // A key made only of whitespace is rejected like an empty one; the value may be empty.
        if (string.IsNullOrWhiteSpace(TextBoxNewKey.Text))
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_IDENTETIES_MSG_CANNOT_BE_EMPTY) + "');", true);
            return;
        }

        // A false result is reported to the user as the key already being present.
        bool added = new HouseBaseData.Controls.Identity.HBIdentities().AddAttribute(TextBoxNewKey.Text, TextBoxNewValue.Text);
        if (!added)
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_IDENTITY_ATTRIBUTE_NEW_MSG_KEY_ALREADY_PRESENT) + "');", true);
            return;
        }

        Dictionary<string, string> attributes = _identity.Attributes;
        // Dictionary.Add throws if the identity already holds this key, even when HBIdentities
        // accepted it.
        attributes.Add(TextBoxNewKey.Text, TextBoxNewValue.Text);
        _identity.Attributes = attributes;
        SwitchToThisTab();
    }
    public void SwitchToThisTab()
    {
        string currentUrl = String.Empty;
        const int thisTab = 3;
        // The current raw URL is passed with the key selectedTab and "3", the index this control's
        // tab uses.
        currentUrl = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", thisTab.ToString());
        // Response.Redirect ends the current response, so code after a SwitchToThisTab call does
        // not run.
        Response.Redirect(currentUrl);
    }
}
