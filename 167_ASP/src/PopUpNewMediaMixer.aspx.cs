/*
 * Creates a new media mixer from a template. Template folders named Actors.MediaMixers.<type> fill
 * the type list. On save, the chosen template is copied into Actors/MediaMixers under the
 * cleaned-up name, with the entered description. When creation fails, the new folder is deleted
 * and the error is rethrown with a message.
 */
using System;
using System.IO;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Media_Config_PopUpNewMediaMixer : Visi2PageBase
{
    protected TextBox TextBoxName;
    protected RequiredFieldValidator reqName;

    protected TextBox TextBoxDescription;

    protected ListBox ListBoxType;

    protected CustomValidator cusCustom;

    protected UserControls_Button ButtonSave;
    protected UserControls_Button ButtonClose;

    protected void Page_Init(object sender, EventArgs e)
    {
        InitTypes();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // The right check runs on each load, before any click handler.
        SecurityHelper.CheckRight("MediaMixer_Add", null);
    }

    private void InitTypes()
    {
        foreach (string directory in Directory.GetDirectories(Visi2Helper.TemplatePath, "Actors.MediaMixers.*"))
        {
            // Item text is the part after "Actors.MediaMixers.", and the value is the template
            // directory path used by ButtonSaveClicked.
            ListBoxType.Items.Add(new ListItem(Path.GetFileName(directory).Substring("Actors.MediaMixers.".Length), directory));
        }
    }

    protected void CustomValidation(Object sender, ServerValidateEventArgs e)
    {
        // Valid only when a type is chosen and no mixer of that name exists yet; the name goes
        // through the same MakeCompatibleFileName as in ButtonSaveClicked, so check and creation agree.
        e.IsValid = ListBoxType.SelectedIndex >= 0 && !Directory.Exists(Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaMixers", InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text)));
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        string srcDirectory = Path.Combine(Visi2Helper.TemplatePath, ListBoxType.SelectedValue);
        string dstDirectory = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaMixers", InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text));
        InterfacesAndClasses.HouseBaseAccess hba = new InterfacesAndClasses.HouseBaseAccess(dstDirectory);
        // The copy runs only after the validators, including CustomValidation, have passed.
        if (Page.IsValid)
        {
            try
            {
                Visi2Helper.InstantiateFromTemplate(srcDirectory, dstDirectory, TextBoxDescription.Text);
                // After a successful copy, the popup is hidden and the current frame shows the
                // mixer list.
                ScriptManager.RegisterStartupScript(Page, GetType(), "shopPopUp", "top.hideMainPopUp(); top.setUrlOfCurrentIframe('/Visi2/Panels/Computer/Media/Config/MediaMixers.aspx?entryname=" + Visi2Helper.UrlEncode(hba.EntryName) + "');", true);
            }
            catch (Exception ex)
            {
                // A partly created folder is removed so that CustomValidation does not report the
                // name as taken on the next try.
                HouseBaseData.IOAccess.DirectoryDelete(dstDirectory, true);
                throw new Exception(Resources.Resource.MSG_ERROR_CREATING_MIXER, ex);
            }
        }
    }
}
