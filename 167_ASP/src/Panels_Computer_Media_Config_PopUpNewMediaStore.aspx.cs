/*
 * Creates a new media store from a pop-up. A custom validator checks the entered name and music
 * folder. The save handler then creates a folder under the house base path, named from the entered
 * name via HelperFunctions.MakeCompatibleFileName, and writes the music path into it. Finally it
 * injects script that closes the pop-up and clicks a button on the parent page. Saving happens
 * only after validation passes.
 */
using System;
using System.Web;
using System.Web.Profile;
using InterfacesAndClasses;
using Resources;

public class Panels_Computer_Media_Config_PopUpNewMediaStore : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected System.Web.UI.WebControls.TextBox TextBoxName;
    protected System.Web.UI.WebControls.TextBox TextBoxMusicFilePath;
    protected System.Web.UI.WebControls.CustomValidator CustomVal;
    protected ASP.usercontrols_button_ascx ButtonSave;
    protected ASP.usercontrols_button_ascx ButtonClose;

    #region Events

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Checks run in order and stop at the first failure, so only one error message shows. The
    /// existence check builds the same folder path the save handler creates, so the two must stay
    /// in step.
    /// </summary>
    protected void CustomValidation(object sender, System.Web.UI.WebControls.ServerValidateEventArgs e)
    {
        if (string.IsNullOrEmpty(TextBoxName.Text.Trim()))
        {
            CustomVal.ErrorMessage = Resource.CONFIG_MSG_ERROR_INSERT_NAME;
            e.IsValid = false;
        }
        else if (string.IsNullOrEmpty(TextBoxMusicFilePath.Text.Trim()))
        {
            CustomVal.ErrorMessage = Resource.CONFIG_MEDIA_STORE_MSG_ERROR_INSERT_DIRECTORY;
            e.IsValid = false;
        }
        else if (System.IO.Directory.Exists(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Controls", "MediaServices", "MediaStores", HelperFunctions.MakeCompatibleFileName(TextBoxName.Text))))
        {
            CustomVal.ErrorMessage = Resource.CONFIG_MEDIA_STORE_MSG_ERROR_INSERT_ALREADY_EXISTS;
            e.IsValid = false;
        }
        else if (!System.IO.Directory.Exists(TextBoxMusicFilePath.Text))
        {
            CustomVal.ErrorMessage = Resource.CONFIG_MEDIA_STORE_MSG_ERROR_FILE_NOT_FOUND;
            e.IsValid = false;
        }
        else
        {
            e.IsValid = true;
        }
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            try
            {
                string sPath = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Controls", "MediaServices", "MediaStores", HelperFunctions.MakeCompatibleFileName(TextBoxName.Text));

                HouseBaseData.IOAccess.DirectoryCreate(sPath);

                HouseBaseAccess HBA = new HouseBaseAccess(sPath);
                // Trailing backslashes are stripped, so "D:\Music\\" is stored as "D:\Music".
                string path = TextBoxMusicFilePath.Text.TrimEnd("\\".ToCharArray());
                HBA.WriteText("MusicFilePath", path);

                // The parent button id comes from the PostBackId query string and is
                // JavaScript-encoded before embedding. If no such element exists, the click is
                // skipped.
                string returnPostBackScript = "parent.hidePopUp(); var btn = window.parent.document.getElementById('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["PostBackId"]) + "'); if (btn) btn.click();";
                Page.ClientScript.RegisterStartupScript(this.GetType(), "refreshParent", returnPostBackScript, true);
            }
            catch (Exception ex)
            {
                // Any failure is rethrown with a localized message, keeping the original as the
                // inner exception.
                throw new Exception(Resource.CONFIG_MEDIA_STORE_MSG_ERROR_CREATE, ex);
            }
        }
    }

    #endregion

    protected new DefaultProfile Profile => (DefaultProfile)Context.Profile;
    protected new ASP.global_asax ApplicationInstance => (ASP.global_asax)Context.ApplicationInstance;
}
