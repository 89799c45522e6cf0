/*
 * Drives the identity editing page. On every request it assigns the query-string id to a category
 * through the control channel web service. It then loads either a fresh identity number or an
 * existing identity's description, active flag and plugin option, and shows the category in a
 * single-item dropdown. Page_Load only sets the title, the delete confirmation and the default
 * checkbox; the real loading happens in Page_PreRender, which ASP.NET runs after postback click
 * handlers, so values those handlers set may be replaced there. The id field is shared with the
 * delete handler and exposed through GetIdentityId to the token control.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.Hosting;
using System.Web.UI;
using System.Web.UI.WebControls;

using System.Web.Configuration;
using Newtonsoft.Json;
using System.Data.SqlClient;
using System.Security.Cryptography.X509Certificates;


public partial class Panels_Computer_Assistants_IdentityManagement_ConfigIdentity : System.Web.UI.Page
{
    /// <summary>
    /// Holds the identity number for the current request only. It starts at 0 on each request
    /// because a new page instance handles every request, and is set by InitializeIdentity or
    /// ConfigCategories_OnClick.
    /// </summary>
    private int id = 0;

    protected void Page_Load(object sender, EventArgs e)
    {
        // Only the first request defaults the checkbox to checked, so at this point a postback
        // keeps the value the user posted.
        if (!IsPostBack)
        {
            EntryActive.Checked = true;
        }

        Page.Title = GetGlobalResourceObject("Resource", "TITLE_IDENTITY").ToString();
        ButtonDelteIdentity.ConfirmText = GetGlobalResourceObject("Resource", "CONFIRM_DELETE").ToString();
        // Hidden here and shown again by LoadCategoryValues during PreRender, so the row ends up
        // visible whenever that method completes.
        ConfigRowCategory.Visible = false;
    }

    private void AssignCorpIdToCategory(string categoryId)
    {
        using (var client = new ControlChannelWebserviceClient())
        {
            client.AssignCorpIdToCategory(categoryId);
        }
    }


    protected void Page_PreRender(object sender, EventArgs e)
    {
        if (!Page.IsPostBack)
        {
            // On the first request the form fields and token placeholder are reset before
            // InitializeIdentity fills them from the service.
            TextBoxDescription.Text = null;
            EntryActive.Checked = true;
            TokenPlaceholder.Controls.Clear();
            NewTokenName.Text = null;
        }


        // Runs on postbacks too, with the raw query-string id, which is null when the page is
        // opened without one.
        AssignCorpIdToCategory(Request.QueryString["id"]);



        InitializeIdentity();
        // Runs after InitializeIdentity, so the category row and dropdown are set last, including
        // the dropdown that ConfigCategories_OnClick filled earlier in the request.
        LoadCategoryValues(Request.QueryString["id"]);
    }

    private void LoadIdentityPlugin(Identity fetchedIdentity)
{
    // Only the first plugin is read. Options of any shape is serialized to JSON and read back as a
    // string-to-string map so the value can be looked up by its JSON key.
    if (fetchedIdentity.Plugins[0].Options == null)
        return;

    var optString = JsonConvert.SerializeObject(fetchedIdentity.Plugins[0].Options);
    var json = JsonConvert.DeserializeObject<Dictionary<string, string>>(optString);

    if (json.ContainsKey("new-token-name"))
        NewTokenName.Text = json["new-token-name"];
}

    private void LoadCategoryValues(string Id)
    {
        Category category;
        using (var client = new ControlChannelWebserviceClient())
        {
            category = client.GetCategoryById(Id);
        }



        var configForm = (dynamic)HelperMethods.FindControlIterative(Master, "ConfigForm");
        if (configForm != null)
        {
            configForm.Visible = true;
        }


        ConfigRowCategory.Visible = true;


        CategoryDropdown.Items.Clear();
        // The text is the TITLE_CATEGORY resource, a colon and the category description; a null
        // description gives just the title and colon.
        CategoryDropdown.Items.Add(GetGlobalResourceObject("Resource", "TITLE_CATEGORY") + ":" + (category.Description ?? ""));

        CategoryDropdown.SelectedIndex = 0;
    }

    private void InitializeIdentity()
    {
        var configForm = (ConfigForm)Master.FindControl("ConfigForm");
        if (configForm != null) configForm.Visible = true;

        // The query value must be exactly the lowercase string "true"; any other value, including
        // "True", takes the existing-identity branch.
        if (string.Equals(Request.QueryString["new"], "true"))
        {
            using (var client = new ControlChannelWebserviceClient())
            {
                // The new identity number is one past the service's last one, e.g. a last id of 41
                // gives 42. The label is filled only when the result is positive.
                id = client.GetLastIdentityID() + 1;
            }

            if (id > 0)
            {
                var configControl = (ConfigForm)Master.FindControl("ConfigForm");
                var labelObject = configControl?.FindControl("IdLabel") as Label;
                if (labelObject != null) labelObject.Text = GetGlobalResourceObject("Resource", "DETAILS_COMPUTER_ID") + ": " + id;
            }

            ButtonDelteIdentity.Visible = false;
        }
        else
        {
            Identity fetchedIdentity;
            using (var client = new ControlChannelWebserviceClient())
            {
                // Int32.Parse throws if the id query value is missing or not numeric.
                fetchedIdentity = client.FetchIdentityById(Int32.Parse(Request.QueryString["id"]));
            }

            // Returning here leaves id at 0 and the description unchanged when the identity has no
            // plugin list.
            if (fetchedIdentity.Plugins == null)
                return;

            bool isActive = fetchedIdentity.Plugins[0].GetActiveStatus();

            if (isActive == false)
            {
                EntryActive.Checked = false;
            }
            else
            {
                EntryActive.Checked = true;
            }

            id = fetchedIdentity.Id;
            TextBoxDescription.Text = fetchedIdentity.Description;

            // Identities without tokens skip plugin loading, so NewTokenName keeps its earlier
            // value.
            if (fetchedIdentity.TokenList.Count == 0)
                return;

            LoadIdentityPlugin(fetchedIdentity);
        }
    }


    /// <summary>
    /// Logic for the Category Dropdown Button
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void ConfigCategories_OnClick(object sender, EventArgs e)
    {
        var configForm = (ConfigForm)Master.FindControl("ConfigForm");
        if (configForm != null) configForm.Visible = true;

        // Resets the description and the dropdown to the MISC_NONE resource text and hides the
        // category row, taking the identity number straight from the query string.
        TextBoxDescription.Text = Convert.ToString(GetGlobalResourceObject("Resource", "MISC_NONE"));

        id = Int32.Parse(Request.QueryString["id"]);


        CategoryDropdown.Items.Clear();
        CategoryDropdown.Items.Add(GetGlobalResourceObject("Resource", "TITLE_CATEGORY") + ": " + (Convert.ToString(GetGlobalResourceObject("Resource", "MISC_NONE"))));
        ConfigRowCategory.Visible = false;
    }

    private void DeleteIdentity()
    {
        // Navigation to the identity page happens only when the service reports that the removal
        // succeeded; otherwise the page stays.
        using (var client = new ControlChannelWebserviceClient())
        using (var router = new PanelNavigation())
            if (client.RemoveIdentity(id))
                router.GoToIdentityPage();
    }

    /// <summary>
    ///  Deletes the current identity
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void ButtonDelteIdentity_OnClick(object sender, EventArgs e)
    {
        var configControl = (ConfigForm)Master.FindControl("ConfigForm");
        if (configControl != null) configControl.Visible = false;
        DeleteIdentity();
    }

    protected void ButtonNewToken_OnClick(object sender, EventArgs e)
    {
        var configControl = (ConfigForm)Master.FindControl("ConfigForm");
        if (configControl != null) configControl.Visible = false;
    }

    public void UncheckEntryActive()
    {
        EntryActive.Checked = false;
    }

    public bool CheckActive()
    {
        return EntryActive.Checked;
    }

    /// <summary>
    /// Read by the token control, which sends this value as the identity whose tokens are updated.
    /// </summary>
    public int GetIdentityId()
    {
        return id;
    }
}
