/*
 * Shows the settings page for one existing device control entry, named by the URL-decoded
 * "devicecontrol" query value and stored under the house base's Actors/DeviceControls folder.
 * Page_Init checks that path, builds one HouseBaseAccess for it and hands it to each config tab
 * and the custom parameters row, so they all edit the same entry. The master page's save event
 * then makes each part save in turn.
 */
using System;
using System.Web.UI;
using InterfacesAndClasses;
using System.IO;

public partial class Panels_Computer_Assistants_DeviceControl_ConfigDeviceControl : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
  private string _entryname;
  private HouseBaseAccess _hba;

  protected void Page_Init(object sender, EventArgs e)
  {
    Master.SaveClicked += new EventHandler(SaveClicked);

    if (!string.IsNullOrEmpty(Request.QueryString["devicecontrol"]))
    {
      _entryname = Visi2Helper.UrlDecode(Request.QueryString["devicecontrol"]);
    }
    string deviceControlsPath = Path.Combine (Visi2Helper.HouseBasePath, "Actors", "DeviceControls");
    string entryPath = Path.Combine (deviceControlsPath, _entryname);
    // The appended separator keeps a sibling such as "DeviceControlsOld" from passing the prefix
    // test below.
    string deviceControlsFullPath = Path.GetFullPath (deviceControlsPath).TrimEnd (Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
    // Rejects names like "..\other" whose resolved path leaves the device controls folder.
    if (!Path.GetFullPath (entryPath).StartsWith (deviceControlsFullPath, StringComparison.OrdinalIgnoreCase))
    {
      throw new System.Web.HttpException (400, "Invalid device control.");
    }
    _hba = new HouseBaseAccess(entryPath);
      
    ConfigTabCommon.Hba = _hba;
    ConfigTabDeviceControl.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName (_hba); 
    ConfigRowCustomParameters.HouseBaseAccess = _hba;
    ConfigTabInterface.Hba = _hba;
    ConfigTabPrg.Hba = _hba;
  }

  protected void Page_Load(object sender, EventArgs e)
  {
  }

  private void SaveClicked(object sender, EventArgs e)
  {
    ConfigTabCommon.Save();
    ConfigTabInterface.Save();
    ConfigTabPrg.Save();
    ConfigRowCustomParameters.Save();
  }

}
