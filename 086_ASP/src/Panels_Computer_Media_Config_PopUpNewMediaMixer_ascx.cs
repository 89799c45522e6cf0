/*
 * Popup that creates a new media mixer from a template. Init lists the MEDIA_MIXER_* template
 * folders, Load checks the add/remove right, and the validator rejects a name whose folder already
 * exists under MEDIA\MIXER. Save copies the chosen template into that folder and then notifies the
 * client-side script.
 */
using System;
using System.Web;
using System.Web.UI.WebControls;
using System.IO;
using System.Web.UI;
using InterfacesAndClasses;

public partial class Panels_Computer_Media_Config_PopUpNewMediaMixer : Visi2PageBase
{
    protected void Page_Init(object sender, EventArgs e)
    {
        FillTypes();
    }
    protected void Page_Load(object sender, EventArgs e)
    {
        // Security check
        SecurityHelper.CheckRight(VisiRight.ADD_REMOVE_ITEM);
    }
    private void FillTypes()
    {
        foreach (string templateName in Directory.GetDirectories(Visi2Helper.TemplatePath, "MEDIA_MIXER_*"))
        {
            // Shows the folder name without its MEDIA_MIXER_ prefix, so MEDIA_MIXER_X is listed as
            // X, while the item value keeps the whole path returned for the template.
            ListBoxType.Items.Add(new ListItem(Path.GetFileName(templateName).Substring("MEDIA_MIXER_".Length), templateName));
        }
    }
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        // The name goes through the same MakeCompatibleFileName step as in ButtonSaveClicked, so
        // the folder that is checked is the one that would be created.
        e.IsValid = !Directory.Exists(Path.Combine(Visi2Helper.HouseBasePath, "MEDIA", "MIXER", HelperFunctions.MakeCompatibleFileName(TextBoxName.Text)));
    }
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        string fromName = Path.Combine(Visi2Helper.TemplatePath, ListBoxType.SelectedValue);
        string toName = Path.Combine(Visi2Helper.HouseBasePath, "MEDIA", "MIXER", HelperFunctions.MakeCompatibleFileName(TextBoxName.Text));
        HouseBaseAccess createdHba = new HouseBaseAccess(toName);

        if (Page.IsValid)
        {
            try
            {
                Visi2Helper.InstantiateFromTemplate(fromName, toName, TextBoxDescription.Text);
                // On success the URL-encoded entry name is passed to the client-side
                // Navi.PopUpNewNodeClosed function.
                ScriptManager.RegisterStartupScript(Page, GetType(), "closewindow", "Navi.PopUpNewNodeClosed('" + Visi2Helper.UrlEncode(createdHba.EntryName) + "');", true);
            }
            catch (Exception ex)
            {
                // Removes the partly created mixer folder and its contents, then rethrows with the
                // original exception attached as the cause.
                Directory.Delete(toName, true);
                throw new Exception("Create EXT Source failed", ex);
            }
        }
    }
}
