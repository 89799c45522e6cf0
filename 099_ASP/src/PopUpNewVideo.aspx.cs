/*
 * A popup page that creates a new video media consumer folder under the house base path, either
 * blank or copied from an existing one. Page_Load checks the right and fills the copy list on
 * first load; CustomValidation rejects unusable or taken names; ButtonSaveClicked builds the
 * folder, writes its Description, sets tab cookies and emits a script that closes the popup and
 * reloads the top window.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using System.IO;
using HouseBaseData;
using ASP;

public class Panels_Computer_Video_PopUpNewVideo : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    protected TextBox TextBoxName;
    protected RequiredFieldValidator reqName;
    protected TextBox TextBoxDescription;
    protected ListBox ListBoxCopyOf;
    protected CustomValidator cusCustom;
    protected usercontrols_button_ascx ButtonSave;
    protected usercontrols_button_ascx ButtonClose;

    protected new DefaultProfile Profile {
        get { return (DefaultProfile)Context.Profile; }
    }
    protected new global_asax ApplicationInstance {
        get { return (global_asax)Context.ApplicationInstance; }
    }

    protected void Page_Load(object sender, EventArgs e) {
        // The right is checked on every request, postbacks included, before anything else runs.
        SecurityHelper.CheckRight("MediaVideo_Add", null);

        if (!IsPostBack) {
            // Filling only on the first load keeps the user's selection across the save postback;
            // refilling would reset SelectedIndex to nothing.
            InitMediaConsumers();
        }
    }

    private void InitMediaConsumers() {
        // Index 0 is always the create-new entry, and ButtonSaveClicked relies on that; later
        // entries are the sorted existing videos by EntryName.
        ListBoxCopyOf.Items.Clear();
        ListBoxCopyOf.Items.Add("--" + Resources.Resource.CONFIG_CREATE_NEW + "--");
        foreach (HouseBaseAccess MediaConsumer in Visi2Helper.GetSortedVideos()) {  
            ListBoxCopyOf.Items.Add(MediaConsumer.EntryName);
        }
    }

    protected void CustomValidation(object sender, ServerValidateEventArgs e) {
        string name = TextBoxName.Text;
        // Valid only when the name has no invalid file name character or backslash, is not made
        // solely of dots (".." trims to empty), and no folder of that name exists yet.
        e.IsValid = name.IndexOfAny(Path.GetInvalidFileNameChars()) < 0 && name.IndexOf('\\') < 0 && name.Trim('.').Length > 0
            && !Directory.Exists(Visi2Helper.HouseBasePath + "\\Actors\\MediaConsumer\\" + name);
    }

    protected void ButtonSaveClicked(object sender, EventArgs e) {
        // The path is built before the validity check so the catch block can use it.
        HouseBaseAccess createText = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Actors\\MediaConsumer\\" + TextBoxName.Text + "/");
        if (Page.IsValid) {
            try {
                // The consumer folder is created first because both branches below write into it.
                IOAccess.DirectoryCreate(createText.HauseBasePath);

                if (ListBoxCopyOf.SelectedIndex == 0) {//Create new
                    IOAccess.DirectoryCreate(createText.HauseBasePath + "\\Sources\\");
                    string hauseBasePath = createText.HauseBasePath + "\\Sources\\Off\\";
                    // A blank consumer gets Sources\Off with empty MixerMixers and MixerSwitch
                    // entries.
                    IOAccess.DirectoryCreate(hauseBasePath);
                    HouseBaseAccess sourcesOff = new HouseBaseAccess(hauseBasePath);
                    sourcesOff.WriteText("MixerMixers", string.Empty);
                    sourcesOff.WriteText("MixerSwitch", string.Empty);
                }
                else {
                    // Any other index copies the chosen consumer's whole folder, found by its
                    // listed name.
                    Visi2Helper.CopyFolder(
                        Visi2Helper.HouseBasePath + "\\Actors\\MediaConsumer\\" + ListBoxCopyOf.SelectedValue,
                        createText.HauseBasePath, null);
                }
     
                string description = TextBoxDescription.Text;
                // An empty description falls back to the name.
                if (string.IsNullOrEmpty(description))
                    description = TextBoxName.Text;
     
                createText.WriteText("Description", description);
                string strNewIdentifier = TextBoxName.Text;
                string mediaLink = Visi2Helper.UrlEncode("../Video/ShowVideo.aspx?consumer="+strNewIdentifier);
                Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Video");
                Visi2Helper.WriteCookie(Response, "Visi2TabVideo", mediaLink);
                Visi2Helper.WriteCookie(Response, "Visi2TabVideoId", "Video"+Visi2Helper.UrlEncode(description));

                //force reload
                string strScript = "parent.hideMainPopUp(); top.location.href = '" + Page.ResolveUrl("~")+"';";

                // The cookies above select the Video tab and this new consumer's page for the
                // reload at the application root.
                ClientScript.RegisterStartupScript(GetType(), string.Empty,
                    ScriptHelper.GetScript(strScript));                
            } catch(Exception ex) {
                // On any failure the new folder is deleted recursively and the error is rethrown
                // wrapped in a localized message.
                IOAccess.DirectoryDelete(createText.HauseBasePath, true);
                throw new Exception(Resources.Resource.CONFIG_MEDIA_MSG_ERROR_CREATING_VIDEO_DISTROBUTION,ex);
            }
        }
    }
}
