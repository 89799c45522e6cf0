/*
 * Backs a popup that copies an entry folder under a new name within the same parent folder. On
 * every request, including postbacks, Page_Init reads and checks the entryPath query value, opens
 * the entry, and fills the title, the old name and a suggested new name. CustomValidation
 * normalises the new name and checks it. ButtonDuplicateClicked copies the folder only when the
 * page is valid, offsets the saved position, and closes the window, reloading the opener when
 * urlRefresh was supplied. Both later methods depend on the fields that Page_Init sets.
 */
using System;
using System.Web.UI.WebControls;

public class Panels_Computer_Assistants_Common_PopUpDuplicate : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected PlaceHolder PlaceHolderTitle;
    protected Literal LiteralOldName;
    protected TextBox TextBoxNewName;
    protected CustomValidator cusCustom;
    protected ASP.usercontrols_button_ascx ButtonDuplicate;
    protected ASP.usercontrols_button_ascx ButtonClose;

    /// <summary>
    /// These hold parts of the entry path. They stay empty until Page_Init fills them.
    /// </summary>
    private String currentEntryFullName = string.Empty;
    private String currentEntryPath = string.Empty;
    private String currentEntryName = string.Empty;
    private String callerUrl = string.Empty;
    private InterfacesAndClasses.HouseBaseAccess objHouse;

    protected System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return (System.Web.Profile.DefaultProfile)Context.Profile;
        }
    }

    protected global::ASP.global_asax ApplicationInstance
    {
        get
        {
            return (global::ASP.global_asax)Context.ApplicationInstance;
        }
    }

    /// <summary>
    /// Page Init
    /// </summary>
    /// <param name="sender">sender</param>
    /// <param name="e">EventArgs</param>
    protected void Page_Init(object sender, EventArgs e)
    {
        // Instantiate content.
        if (!string.IsNullOrEmpty(Request.QueryString["entryPath"]))
        {
            // GetFullPath resolves segments such as "..", so base\a\..\b becomes base\b before the
            // containment check below sees it.
            currentEntryFullName = System.IO.Path.GetFullPath(Visi2Helper.UrlDecode(Request.QueryString["entryPath"]));
        }
        else
        {
            // A missing or empty entryPath ends the request with an exception instead of rendering
            // the page.
            throw new ArgumentException("Missing entryPath parameter.");
        }

        // The entry must be located inside the HouseBase folder.
        if (!Visi2Helper.IsPathWithinHouseBasePath(currentEntryFullName))
        {
            throw new ArgumentException("Invalid entryPath parameter.");
        }

        // Create the HouseBase object.
        objHouse = new InterfacesAndClasses.HouseBaseAccess(currentEntryFullName);

        // Get directory path.
        currentEntryPath = System.IO.Directory.GetParent(currentEntryFullName).FullName;
        // For base\Kitchen, the parent is base and the name is Kitchen. Validation and duplication
        // combine these to form the new path.
        currentEntryName = System.IO.Path.GetFileName(currentEntryFullName);

        // Get the caller url, if passed.
        if (!string.IsNullOrEmpty(Request.QueryString["urlRefresh"]))
        {
            // This value is optional; when it is empty, the opener is not reloaded after
            // duplicating.
            callerUrl = Visi2Helper.UrlDecode(Request.QueryString["urlRefresh"]);
        }

        // Set title stuff.
        Literal titleText = new Literal();
        titleText.Text = HouseBaseHelper.GetHouseBaseTypeAsString(objHouse) + " '<b>" + HouseBaseHelper.GetDescriptionOrEntryName(objHouse) + "</b>'";
        // The title is built on every request because controls added in code are not restored on
        // postback.
        PlaceHolderTitle.Controls.Add(titleText);

        // Literal old name.
        LiteralOldName.Text = currentEntryName;

        // TextBox new name.
        // We put by default "{Name} - Copy" as suggestion name for the original item.
        TextBoxNewName.Text = currentEntryName + " - Copy";
    }

    /// <summary>
    /// Page Load
    /// </summary>
    /// <param name="sender">sender</param>
    /// <param name="e">EventArgs</param>
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Validation.
    /// </summary>
    /// <param name="sender">sender</param>
    /// <param name="e">EventArgs</param>
    protected void CustomValidation(Object sender, ServerValidateEventArgs e)
    {
        // Make the new name SEO filename compatible, if needed.
        string newName = InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxNewName.Text);
        // The normalised name is written back, so the checks below, and the form on a failed
        // postback, use the same name that ButtonDuplicateClicked will build from.
        TextBoxNewName.Text = newName;

        // Check TextBoxNewName content.
        if (String.IsNullOrEmpty(TextBoxNewName.Text))
        {
            // The checks run in order (empty, illegal characters, same as now, already exists),
            // and the first one that fails sets the message.
            cusCustom.ErrorMessage = "Item name is required.";
            e.IsValid = false;
        }
        else if (Visi2Helper.HasStringSpecialChars(TextBoxNewName.Text))
        {
            cusCustom.ErrorMessage = "Item name contains illegal characters.";
            e.IsValid = false;
        }
        else if (newName.ToLower().Equals(currentEntryName.ToLower()))
        {
            // The comparison ignores case, so with a current name of Kitchen, a new name of
            // kitchen fails here.
            cusCustom.ErrorMessage = "Item name The new item name is exactly the same as it is right now.";
            e.IsValid = false;
        }
        else
        {
            // Check if directory already exists.
            if (System.IO.Directory.Exists(System.IO.Path.Combine(currentEntryPath, newName)))
            {
                // Only an existing directory with that name blocks the copy; Directory.Exists
                // returns false for a file of the same name.
                cusCustom.ErrorMessage = "Item name The new item name matches another item that exists currently here.";
                e.IsValid = false;
            }
            else
            {
                e.IsValid = true;
            }
        }
    }

    /// <summary>
    /// Button Duplicate clicked event.
    /// </summary>
    /// <param name="sender">sender</param>
    /// <param name="e">EventArgs</param>
    protected void ButtonDuplicateClicked(object sender, EventArgs e)
    {
        // IsValid reflects the validators run on this postback, including cusCustom. When it is
        // false, nothing is copied.
        if (Page.IsValid)
        {
            try
            {
                // Copy the folder.
                string absDestinationPath = System.IO.Path.Combine(currentEntryPath, InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxNewName.Text));
                InterfacesAndClasses.HouseBaseAccess objHouseDestination = new InterfacesAndClasses.HouseBaseAccess(absDestinationPath);
                Visi2Helper.CopyFolder(currentEntryFullName, absDestinationPath, null);

                // Preserve position, if possible.
                if (objHouse.ExistsText("Pos_X") && objHouse.ExistsText("Pos_Y"))
                {
                    // An entry at (50, 80) gives the copy (60, 90), so the copy does not sit
                    // exactly on top of the original.
                    System.Drawing.Point pos = objHouse.ReadPosXY();
                    pos.X += 10;
                    pos.Y += 10;
                    objHouseDestination.WritePosXY(pos);
                }

                // Change Name.
                objHouseDestination.WriteText("EntryName", objHouseDestination.EntryName);

                // Clear the sniapshot.
                Session["thumbnail_image_path_"] = null;

                // Close popup window.
                string script = "window.close();";

                // Refresh parent top combo
                if (!string.IsNullOrEmpty(callerUrl))
                {
                    // The opener URL is passed through JavaScriptStringEncode before being placed
                    // inside the single-quoted string.
                    script += "window.opener.location.href='" + System.Web.HttpUtility.JavaScriptStringEncode(Visi2Helper.UrlDecode(callerUrl)) + "';";
                }

                // Registered as a startup script, so it runs when the response loads in the popup.
                ClientScript.RegisterStartupScript(GetType(), string.Empty, script, true);
            }
            catch
            {
                // Any exception from opening the destination, copying or writing shows this same
                // fixed alert, whatever the actual cause.
                ClientScript.RegisterStartupScript(GetType(), "alert", "alert('An error occurred and the operation could not be completed. This item cannot be duplicated to a child item of itself.');", true);
            }
        }
    }
}
