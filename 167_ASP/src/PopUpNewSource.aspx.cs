using System;
using System.IO;
using System.Web.UI;
using HouseBaseData;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using Resources;

/// <summary>
/// Popup window for creating a new source
/// </summary>
public partial class Panels_Computer_Media_Config_PopUpNewSource : Visi2PageBase
{
    /// <summary>
    /// Name of the new source
    /// </summary>
    protected System.Web.UI.WebControls.TextBox TextBoxName;
    /// <summary>
    /// Description of the new source
    /// </summary>
    protected System.Web.UI.WebControls.TextBox TextBoxDescription;
    /// <summary>
    /// Validator of the entered data
    /// </summary>
    protected System.Web.UI.WebControls.CustomValidator CustomVal;
    /// <summary>
    /// Save button
    /// </summary>
    protected ASP.usercontrols_button_ascx ButtonSave;
    /// <summary>
    /// Close button
    /// </summary>
    protected ASP.usercontrols_button_ascx ButtonClose;
    /// <summary>
    /// Media tube entryname
    /// </summary>
    private string _mediaTube;
    /// <summary>
    /// Profile
    /// </summary>
    protected new System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return (System.Web.Profile.DefaultProfile)Context.Profile;
        }
    }
    /// <summary>
    /// Application Instance
    /// </summary>
    protected new ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)Context.ApplicationInstance;
        }
    }
    /// <summary>
    /// Handles the Load event of the Page control.
    /// </summary>
    /// <param name="sender">The source of the event.</param>
    /// <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("MediaAudio_Add", null);
        if (!string.IsNullOrEmpty(Request.QueryString["mediatube"]))
        {
            _mediaTube = Visi2Helper.UrlDecode(Request.QueryString["mediatube"]);
        }
    }

    /// <summary>
    /// Event handler vor the checking of the orrecness of the entered data
    /// </summary>
    /// <param name="sender">Source of the event</param>
    /// <param name="e">ServerValidateEventArgs</param>
    protected void CustomValidation(object sender, System.Web.UI.WebControls.ServerValidateEventArgs e)
    {
        if(string.IsNullOrEmpty(TextBoxName.Text.Trim()))
        {
            CustomVal.ErrorMessage = Resource.CONFIG_MSG_ERROR_INSERT_NAME;
            e.IsValid = false;
            return;
        }
        if(Directory.Exists(Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaTubes", _mediaTube, "Sources",HelperFunctions.MakeCompatibleFileName(TextBoxName.Text))))
        {
            CustomVal.ErrorMessage = Resource.CONFIG_SOURCE_MSG_ERROR_SOURCE_ALREADY_EXISTS;
            e.IsValid = false;
            return;
        }
        e.IsValid = true;
    }
    /// <summary>
    /// Handles the Click event of the ButtonSave control.
    /// </summary>
    /// <param name="sender">The source of the event.</param>
    /// <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            try
            {
                //create entry in House Base Data
                var path = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaTubes", _mediaTube, "Sources", HelperFunctions.MakeCompatibleFileName(TextBoxName.Text));
                if (!Visi2Helper.IsPathWithin(path, Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaTubes")))
                {
                    return;
                }
                HouseBaseData.IOAccess.DirectoryCreate(path);
                if(!string.IsNullOrEmpty(TextBoxDescription.Text))
                {
                    var hba = new HouseBaseAccess(path);
                    hba.WriteText("Description",TextBoxDescription.Text);
                }
                //Refresh parent window
                string jsFunction = "parent.hidePopUp(); var btn = window.parent.document.getElementById('" + System.Web.HttpUtility.JavaScriptStringEncode(Request.QueryString["PostBackId"]) + "'); if (btn) btn.click();";
                Page.ClientScript.RegisterStartupScript(GetType(), "refreshParent", jsFunction, true);
            }
            catch(Exception ex)
            {
                throw new Exception(Resource.CONFIG_SOURCE_MSG_ERROR_CREATING_SOURCE, ex);
            }
        }
    }
}
