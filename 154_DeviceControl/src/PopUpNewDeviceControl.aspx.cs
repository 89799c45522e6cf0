/*
 * Popup that creates a new device control from a template. Page_Init fills the type list from
 * template folders named "Actors.DeviceControls.*". The validator rejects a name whose
 * file-compatible folder already exists. On save the template is copied into that folder and the
 * popup closes and opens the new entry, or the folder is removed and the error rethrown.
 */
using System;
using System.IO;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_DeviceControl_PopUpNewDeviceControl : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected void Page_Init(object sender, EventArgs e)
    {
        this.InitTypes();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
      SecurityHelper.CheckRight("DeviceControl_Add", null);
    }
 
    private void InitTypes ()
    {
      foreach (string templatePath in Directory.GetDirectories (Visi2Helper.TemplatePath,"Actors.DeviceControls.*"))
      {
          // The shown text drops the prefix, so "Actors.DeviceControls.Lamp" appears as "Lamp";
          // the value keeps the whole folder path.
          ListBoxType.Items.Add(new ListItem(Path.GetFileName(templatePath).Substring("Actors.DeviceControls.".Length), templatePath));
      }
    }

    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
      // Uses the same name conversion as ButtonSaveClicked, so the check matches the folder that
      // save would create.
      e.IsValid = !Directory.Exists (Path.Combine (Visi2Helper.HouseBasePath, "Actors", "DeviceControls", InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName (TextBoxName.Text)));  
    }

    protected void ButtonSaveClicked (object sender, EventArgs e)
    {
      // SelectedValue already holds the path from InitTypes; when that path is rooted,
      // Path.Combine returns it unchanged.
      string templatePath = Path.Combine (Visi2Helper.TemplatePath, ListBoxType.SelectedValue);
      string basePath = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "DeviceControls", InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName (TextBoxName.Text));
      // Used only to get the entry name for the page opened after creation.
      InterfacesAndClasses.HouseBaseAccess hba = new InterfacesAndClasses.HouseBaseAccess(basePath); 
      if (Page.IsValid)
      {
        try
        {
          Visi2Helper.InstantiateFromTemplate(templatePath, basePath, TextBoxDescription.Text);
          ScriptManager.RegisterStartupScript(Page, base.GetType(), "shopPopUp", "top.hideMainPopUp(); top.setUrlOfCurrentIframe('/Visi2/Panels/Computer/Assistants/DeviceControl/DeviceControls.aspx?devicecontrol=" + Visi2Helper.UrlEncode(hba.EntryName) + "');", true);        
        }
        catch (Exception error)
        {
          // delete device control from house base again
          HouseBaseData.IOAccess.DirectoryDelete(basePath, true);
          // The original failure is kept as the inner exception, raised after the partly created
          // folder is deleted.
          throw new Exception (Resources.Resource.CONFIG_DEVICE_CONTROL_MSG_ERROR_CREATING_DEVICE_CONTROL, error);
        }
      }
    }

}
