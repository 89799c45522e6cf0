/*
 * Creates a new media tube by copying a chosen template folder into Actors/MediaTubes under the
 * house base. Page_Init lists the template folders, and the custom validator rejects a name whose
 * cleaned folder already exists or an empty description. A valid save instantiates the template,
 * writes cookies so the Media tab and the new tube are selected, then closes the popup and reloads
 * the top window at the application root. A failed save deletes the target folder and throws a
 * wrapping exception.
 */
using System;

public partial class Panels_Computer_Media_Config_PopUpNewMediaTube : Visi2PageBase
{
    protected void Page_Init(object sender, EventArgs e)
    {
        // The items are added during Init so they exist before posted data restores the chosen
        // SelectedValue on a postback.
        InitTypes();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("MediaAudio_Add", null);
    }

    private void InitTypes()
    {
        string[] types = System.IO.Directory.GetDirectories(Visi2Helper.TemplatePath, "Actors.MediaTubes.*");
        foreach (string item in types)
        {
            // For a folder named "Actors.MediaTubes.Radio", the list shows "Radio", and the item
            // value keeps the full directory path.
            ListBoxType.Items.Add(new System.Web.UI.WebControls.ListItem(System.IO.Path.GetFileName(item).Substring("Actors.MediaTubes.".Length), item));
        }
    }


    protected void CustomValidation(object sender, System.Web.UI.WebControls.ServerValidateEventArgs e)
    {
        // The name goes through the same MakeCompatibleFileName call that the save uses, so this
        // check tests the exact folder that would be created.
        if (System.IO.Directory.Exists(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaTubes", InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(this.TextBoxName.Text))))
        {
            e.IsValid = false;
            cusCustom.ErrorMessage = Resources.Resource.CONFIG_MEDIA_TUBE_MSG_ERROR_AUDIO_ZONE_EXSISTS_ALREADY;
        }
        else if (string.IsNullOrEmpty(this.TextBoxDescription.Text)){
            e.IsValid = false;
            cusCustom.ErrorMessage = Resources.Resource.MSG_ERROR_DESCRIPTION_CANNOT_BE_EMPTY;
        }
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        string templateTubePath = System.IO.Path.Combine(Visi2Helper.TemplatePath, this.ListBoxType.SelectedValue);
        string mediaTubePath = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaTubes", InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(this.TextBoxName.Text));
        InterfacesAndClasses.HouseBaseAccess newTube = new InterfacesAndClasses.HouseBaseAccess(mediaTubePath);

        // IsValid includes the result of CustomValidation, so nothing is written when the name is
        // taken or the description is empty.
        if (this.Page.IsValid)
        {
            try
            {
              Visi2Helper.InstantiateFromTemplate(templateTubePath, mediaTubePath,  this.TextBoxDescription.Text);

                Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Media");
                // The query part is URL-encoded as a whole before it is appended to the page path.
                Visi2Helper.WriteCookie(Response, "Visi2TabMedia", this.Page.ResolveUrl("~") + "Panels/Computer/Media/ShowMedia.aspx" + Visi2Helper.UrlEncode("?mediatube=" + InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(this.TextBoxName.Text)));
                Visi2Helper.WriteCookie(Response, "Visi2TabMediaId", "Media" + Visi2Helper.GetStringWithoutSpecialChars(this.TextBoxName.Text));

                string scriptText = "parent.hideMainPopUp(); top.location.href = '" + this.Page.ResolveUrl("~") + "';";
                System.Web.UI.ScriptManager.RegisterStartupScript(this.Page, this.GetType(), string.Empty, scriptText, true);
            }
            catch (Exception ex)
            {
                // The target folder is removed so that a retry with the same name is not rejected
                // by the existence check in CustomValidation.
                HouseBaseData.IOAccess.DirectoryDelete(mediaTubePath, true);
                throw new Exception(Resources.Resource.CONFIG_MEDIA_TUBE_MSG_ERROR_CREATING_AUDIO_ZONE, ex);
            }
        }
    }
}
