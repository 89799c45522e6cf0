/*
 * Runs a pop-up page that creates a new video entry as a directory under the house base path.
 * Page_Load checks a right on every request and fills the copy-of list only on the first load.
 * CustomValidation refuses a name whose directory already exists. ButtonSaveClicked then either
 * builds a fresh folder set with two empty text files or copies the video picked in the list. It
 * also writes the description, sets three cookies and registers a startup script, and it removes
 * the new directory again if any step throws.
 */
using StringDecoder = global::HiddenStrings.StringTable;
using RuntimeInit = global::ObfuscatorRuntime.Initializer;
using System.IO;
using System.Web;
using System.Web.SessionState;
using System.Web.Security;
using System;
using System.Web.UI.WebControls;
using System.Web.Caching;
using System.Web.DynamicData;
using System.Web.UI;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Web.Profile;
using System.Web.Services;
using System.Web.UI.DataVisualization.Charting;


public class Panels_Computer_Video_PopUpNewVideo : Visi2PageBase, global::System.Web.SessionState.IRequiresSessionState {
    
    protected global::System.Web.UI.WebControls.TextBox TextBoxName;
    
    protected global::System.Web.UI.WebControls.RequiredFieldValidator reqName;
    
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    
    /// <summary>
    /// Index 0 holds the placeholder item, so choosing it means "start empty" rather than "copy".
    /// </summary>
    protected global::System.Web.UI.WebControls.ListBox ListBoxCopyOf;
    
    protected global::System.Web.UI.WebControls.CustomValidator cusCustom;
    
    protected global::ASP.usercontrols_button_ascx ButtonSave;
    
    protected global::ASP.usercontrols_button_ascx ButtonClose;

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void Page_Load(object sender, System.EventArgs e) {
        SecurityHelper.CheckRight(StringDecoder.GetString(14150), null); if (!this.IsPostBack) {
            // Filling only on the first load keeps the posted selection, because refilling on
            // postback would clear the list before the click handler reads it.
            this.FillCopyOfList();
        }
    }
    
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void FillCopyOfList() {
        // Each item is added by string, so its value equals its text, and SelectedValue later
        // yields the entry name itself.
        ListBoxCopyOf.Items.Clear(); ListBoxCopyOf.Items.Add(StringDecoder.GetString(14182)); foreach (InterfacesAndClasses.HouseBaseAccess video in Visi2Helper.GetSortedVideos()) {
            ListBoxCopyOf.Items.Add(video.EntryName);
        }
    }
    
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void CustomValidation(object sender, System.Web.UI.WebControls.ServerValidateEventArgs e) {
        // Fails when a directory with the typed name already exists, so a duplicate name blocks
        // the save through Page.IsValid.
        e.IsValid = !System.IO.Directory.Exists(Visi2Helper.HouseBasePath + StringDecoder.GetString(14220) + TextBoxName.Text);
    }
    
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonSaveClicked(object sender, System.EventArgs e) {
        InterfacesAndClasses.HouseBaseAccess newVideo = new InterfacesAndClasses.HouseBaseAccess(
                Visi2Helper.HouseBasePath + StringDecoder.GetString(14268) + TextBoxName.Text + StringDecoder.GetString(14316));
        // Also rejects names holding an invalid file-name character, such as "a/b", and names made
        // only of dots and spaces, such as ". .", which trim to length 0.
        if (this.Page.IsValid && TextBoxName.Text.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) < 0 && TextBoxName.Text.Trim('.', ' ').Length > 0) {
            try {
                // SelectedIndex is -1 with no selection and 0 for the placeholder, and both lead
                // to the fresh-folder branch.
                System.IO.Directory.CreateDirectory(newVideo.HauseBasePath); if (ListBoxCopyOf.SelectedIndex <= 0) {
                    System.IO.Directory.CreateDirectory(newVideo.HauseBasePath + StringDecoder.GetString(14322)); string subFolder = newVideo.HauseBasePath + StringDecoder.GetString(14344);
                    System.IO.Directory.CreateDirectory(subFolder); InterfacesAndClasses.HouseBaseAccess subFolderAccess = new InterfacesAndClasses.HouseBaseAccess(subFolder);
                    // Both text files are created empty, so the new entry starts with its expected
                    // files present.
                    subFolderAccess.WriteText(StringDecoder.GetString(14374), string.Empty); subFolderAccess.WriteText(StringDecoder.GetString(14400), string.Empty);
                }else {
                    // The source path is built from the base path plus the selected entry name,
                    // and the whole folder is copied into the new directory.
                    Visi2Helper.CopyFolder(Visi2Helper.HouseBasePath + StringDecoder.GetString(14426) + ListBoxCopyOf.SelectedValue,
                        newVideo.HauseBasePath, null);
                } string description = TextBoxDescription.Text; if (string.IsNullOrEmpty(description)) {
                            // A blank description falls back to the name, so name "Demo" with no
                            // description stores "Demo".
                            description = TextBoxName.Text;
                        } newVideo.WriteText(StringDecoder.GetString(14474), description); string encodedName =
                    Visi2Helper.UrlEncode(StringDecoder.GetString(14500) + TextBoxName.Text); Visi2Helper.WriteCookie(this.Response, StringDecoder.GetString(14570), StringDecoder.GetString(14598));
                // The name and description are URL-encoded before going into cookies, so
                // characters such as spaces or semicolons cannot break the cookie value.
                Visi2Helper.WriteCookie(this.Response, StringDecoder.GetString(14612), encodedName); Visi2Helper.WriteCookie(this.Response, StringDecoder.GetString(14642),
                    StringDecoder.GetString(14676) + Visi2Helper.UrlEncode(description)); string script =
                        StringDecoder.GetString(14690) + this.Page.ResolveUrl(
                                StringDecoder.GetString(14784)) + StringDecoder.GetString(14790);
                this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, ScriptHelper.GetScript(script));
            } catch (System.Exception ex) {
                // Deletes the new directory recursively, so a half-built entry does not block a
                // retry with the same name, then rethrows wrapped with the cause kept as the inner
                // exception.
                System.IO.Directory.Delete(newVideo.HauseBasePath, true); throw new System.Exception(StringDecoder.GetString(14798),
                    ex);
            }
        }
    }
    
    /// <summary>
    /// Casts the context profile to the default profile type, and the cast throws if the configured
    /// profile is a different type.
    /// </summary>
    protected new System.Web.Profile.DefaultProfile Profile {
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        get { return ((global::System.Web.Profile.DefaultProfile)(((global::System.Web.UI.Control)(this)).Context.Profile)); }
    }
    
    protected new global::ASP.global_asax ApplicationInstance {
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        get { return ((global::ASP.global_asax)(((global::System.Web.UI.Control)(this)).Context.ApplicationInstance)); }
    }
    
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public Panels_Computer_Video_PopUpNewVideo() {
        // Calls the shared initializer on every construction, which in ASP.NET happens once per
        // request.
        RuntimeInit.Initialize(); }
}
