using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Identity;

/// <summary>
/// Page that edits the identity categories as key/value rows and reports save, delete and add
/// results through startup alert scripts.
/// </summary>
public class Panels_Computer_Assistants_IdentityManagement_ConfigCategories : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
	protected System.Web.UI.WebControls.PlaceHolder CategoryPlaceHolder;
	protected System.Web.UI.WebControls.TextBox TextBoxNewKey;
	protected System.Web.UI.WebControls.TextBox TextBoxNewValue;
	protected ASP.usercontrols_button_ascx NewEntry;
	protected ASP.usercontrols_config_configrowcontrol_ascx ConfigrowNewEntry;
	protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTokenTab;
	
	/// <summary>
	/// Hides the base Profile with the typed DefaultProfile; the cast fails for any other profile
	/// type.
	/// </summary>
	protected new DefaultProfile Profile
	{
		get { return (DefaultProfile)Context.Profile; }
	}

	/// <summary>
	/// Gets the application instance.
	/// </summary>
	/// <value>The application instance.</value>
	protected ASP.global_asax ApplicationInstance
	{
		get { return (ASP.global_asax)Context.ApplicationInstance; }
	}

	public new ASP.masterpages_config_master Master
	{
		get { return (ASP.masterpages_config_master)base.Master; }
	}

	protected void Page_Init(object sender, EventArgs e)
	{
	    // Saving runs through the master page's Save button, and DoNotRedirectAfterSave keeps the
	    // page in place so the alert script can still run.
	    Master.SaveClicked += MasterOnSaveClicked;
	    Master.DoNotRedirectAfterSave = true;

        // Get the Identity Categories
		// create a new Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl for each one
        foreach (var cat in HBIdentities.Categories)
	    {
            // Create and add
	        var temp = (Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl) LoadControl("CategoryAndAttributeControl.ascx");
	        // Rows are added in Page_Init so they exist before view state and posted values are
	        // applied, and the delete handler can fire on postback.
	        CategoryPlaceHolder.Controls.Add(temp);

            // Set key and value and so on
	        temp.Key = cat.Key;
	        temp.Value = cat.Value;
	        // Every category row shows the same value description.
	        temp.SubTitle = Resources.Resource.CONFIG_IDENTETIES_CATEGORY_VALUE_DESC;
            // The handler is attached on every request because dynamically added controls are
            // rebuilt on each postback.
            temp.DeleteClicked += CategoryControlOnDeleteClicked;
	    }
    }

    /// <summary>
    /// Master Page Save button code.
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="eventArgs"></param>
    private void MasterOnSaveClicked(object sender, EventArgs eventArgs)
    {
        Save();
    }

    /// <summary>
    /// Saves all the categories that are on the page.
    /// </summary>
    /// <returns>False when a repeated key stopped the save.</returns>
    private bool Save()
	{
		// Check for multiple entries + empty data.
		var keys = new List<string>();
		// The first repeated key stops the scan; a save with any duplicate stores nothing and
		// shows the error alert instead.
		var multipleKeys = false;
	    foreach (var item in CategoryPlaceHolder.Controls)
	    {
            // Case to the correct type
	        var temp = (Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl) item;

            // Check if also in list
            if(!keys.Contains(temp.Key)) { keys.Add(temp.Key); }
            else {
                multipleKeys = true;
                break;
                }
	    }

        // Check multiple key
        if(!multipleKeys) {
            // A new dictionary replaces the whole category set, so rows that are not on the page
            // are dropped.
            var cats = new Dictionary<string, string>();
            foreach(Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl item in CategoryPlaceHolder.Controls) {
                // Keys are already known to be distinct here, so Add cannot throw for a duplicate.
                cats.Add(item.Key, item.Value);
			}
            HBIdentities.Categories = cats;
            // The same "alert" key is used by every message, so a later registration with that key
            // in the same request is not added again.
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_IDENTITY_ATTRIBUTE_MSG_SAVE_SUCCESS) + "');", true);
            return true;
		}
		else {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.Resource_CONFIG_IDENTITY_ATTRIBUTE_MSG_SAVE_ERROR) + "');", true);
            return false;
			}

    }

    /// <summary>
    /// User control delete button click handling.
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="eventArgs"></param>
    private void CategoryControlOnDeleteClicked(object sender, EventArgs eventArgs)
    {
        // Type
        var temp = (Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl)sender;

        // Attempt to delete
        var success = new HBIdentities().RemoveCategory(temp.Key);

        // Check success
        if(!success)
        {
            // Returning keeps the page and its alert; only a successful delete reloads.
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.Resource_CONFIG_IDENTITY_ATTRIBUTE_MSG_DELETE_ERROR) + "');", true);
            return;
        }

        // If deleted, reoload
        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// OnClick for New Entry
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void NewEntry_OnClick(object sender, EventArgs e)
    {
        // Check for empty
        var keyToAdd = TextBoxNewKey.Text;
        // Both boxes are read before Save runs, which may change the page state.
        var valToAdd = TextBoxNewValue.Text;

        // Check for empty value
        if(String.IsNullOrWhiteSpace(TextBoxNewKey.Text))
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_IDENTETIES_MSG_CANNOT_BE_EMPTY) + "');", true);
			// Only the key must be non-blank; an empty value is allowed.
			return;
		}

        // Save changes
        if (!this.Save())
        {
            return;
        }

        // Add new entry
        var success = new HBIdentities().AddCategory(keyToAdd, valToAdd);

        // Check if new key is duplicate
        if (!success)
        {
            // A failed add is reported as a key that already exists.
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_IDENTITY_CATEGORY_NEW_MSG_KEY_ALREADY_PRESENT) + "');", true);
            return;
        }

        // all good, save the new stuff and reload!
        Response.Redirect(Request.RawUrl);
    }
  
}
