/*
 * Drives a device configuration page. On init it resolves one device folder under the house base
 * from the query string, rejects names that resolve outside the devices folder, and hands a single
 * HouseBaseAccess for that folder to every configuration tab and to the custom-parameters row. Key
 * rows are built dynamically from the owner's entry folders whose stored value matches the
 * device's entry. Saving is triggered by the master page and runs through each tab and then each
 * key row. After a key is added or deleted, a startup script clicks the refresh button, and the
 * resulting postback rebuilds the key rows in Page_Init.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using System.IO;

public partial class Panels_Computer_Assistants_SetReader_ConfigReader : Visi2PageBase
{
    private string deviceEntryName;
    private InterfacesAndClasses.HouseBaseAccess hbaDevice;

    protected void Page_Init(object sender, EventArgs e)
    {

        // Subscribing during Init means the master page's save event reaches this page on the same
        // postback.
        Master.SaveClicked += Master_SaveClicked;

        if (!string.IsNullOrEmpty(this.Request.QueryString.Get(""))) deviceEntryName = Visi2Helper.UrlDecode(this.Request.QueryString.Get(""));

        string devicesFolder = Path.Combine(Visi2Helper.HouseBasePath, "Devices" , "Device%");
        string deviceFolder = Path.Combine(devicesFolder, deviceEntryName);
        // An entry name such as "..\Other" resolves outside the devices folder, so the request
        // ends with a 400 error before any folder is opened.
        if (!IsInsideFolder(devicesFolder, deviceFolder)) throw new HttpException(400, "Invalid device entry name.");

        hbaDevice = new InterfacesAndClasses.HouseBaseAccess(deviceFolder);
        // Every tab reads and writes through this same instance, so all saves target one device
        // folder.
        this.ConfigTabCommon.Hba = hbaDevice; this.ConfigTabVisu.Hba = hbaDevice; this.ConfigTabPrg.Hba = hbaDevice; this.ConfigTabInterface.Hba = hbaDevice; this.ConfigTabFunctionDesc.Hba = hbaDevice; this.ConfigRowCustomParameters.HouseBaseAccess = hbaDevice;

        ConfigTabReader.Title = "Options for Device: " + InterfacesAndClasses.HouseBaseHelper.GetDescriptionOrEntryName(hbaDevice);
        ConfigTabKeys.Title = "Keys for Device: " + InterfacesAndClasses.HouseBaseHelper.GetDescriptionOrEntryName(hbaDevice);

        // The new-key row is taken out of the control tree for users without the right.
        // RefreshKeys checks the same right again.
        if (!SecurityHelper.HasRight("", null)) { this.ConfigRowNewKey.Parent.Controls.Remove(this.ConfigRowNewKey); }

        // The key rows are rebuilt on every request during Init, so the dynamic controls exist
        // before postback events are dispatched. Without this, DeleteClicked would never reach a
        // row.
        RefreshKeys();

        RefreshSyncUi();

    }

  

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    private static bool IsInsideFolder(string baseFolder, string path)
    {
        // A separator is appended so that a sibling such as "Devices\Device%Evil" does not pass as
        // inside "Devices\Device%". A path equal to the base itself also fails, because it lacks
        // the trailing separator.
        string fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(path);
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }
   
  
  
    private void RefreshKeys()
    {
        if (!SecurityHelper.HasRight("", null)) { return; }

        // Each subfolder of the owner's CustomPrgAdd folder is one key.
        foreach (string entryFolder in Directory.GetDirectories(Path.Combine(Visi2Helper.HouseBasePath, "Owners" , "Owner1", "CustomPrgAdd")))
        {    
            InterfacesAndClasses.HouseBaseAccess hbaCps = new InterfacesAndClasses.HouseBaseAccess(entryFolder);

            if (hbaCps.ReadText("PIN LOCK STATUS" ,"Device == Null") == hbaDevice.ReadText("" ,"Entry"))
            {

                UserControls_Config_ConfigRowCustomPrgControl ConfigRowCustomPrg = (UserControls_Config_ConfigRowCustomPrgControl)base.LoadControl("~/UserControls/Config/ConfigRowCustomPrgControl.ascx");
                ConfigRowCustomPrg.HasDeleteButton = true;
                ConfigRowCustomPrg.ConfirmDeleteText = "Would you really delete the key - OK?";
                ConfigRowCustomPrg.Title = hbaCps.ReadText("" , hbaCps.EntryName);
                ConfigRowCustomPrg.Subtitle = "Key: " + hbaCps.EntryName;

                ConfigRowCustomPrg.Filename = Path.Combine(hbaDevice.HauseBasePath, "CustomPrgAdd" + hbaCps.EntryName + "");

                ConfigRowCustomPrg.DeleteClicked += ConfigRowCustomPrg_DeleteClicked;

                // The ID is derived from the entry name, so a row gets the same ID across
                // postbacks, with characters that are invalid in control IDs removed.
                ConfigRowCustomPrg.ID = "CustomPrg_" + Visi2Helper.GetStringWithoutSpecialChars(hbaCps.EntryName);
                PlaceHolderKeys.Controls.Add(ConfigRowCustomPrg);
            }
        }
    }

    private void ConfigRowCustomPrg_DeleteClicked(object sender, EventArgs e)
    {
        string keyName = string.Empty;
        try
        {
            string filename = ((UserControls_Config_ConfigRowCustomPrgControl)sender).Filename;
            File.Delete(filename);
            // Assumes the file name starts with the prefix. Any extension is dropped before the
            // prefix is cut off.
            keyName = Path.GetFileNameWithoutExtension(filename).Substring("CustomPrgAdd".Length);
            string folder = Path.Combine(Visi2Helper.HouseBasePath, "Owners" , "Owner1", "CustomPrgAdd", keyName);
            if (Directory.Exists(folder)) Directory.Delete(folder, true);
            ScriptManager.RegisterStartupScript(this.Page, typeof(string), "Remove", "document.getElementById('"+this.ButtonRefreshKeys.ClientID+"').click();",true);
        }
        catch (Exception ex)
        {
            ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "ExceptionRemove", "alert('An error occured when removing the key " + keyName + ": " +ex.Message.Replace("'","\\'") +"');", true);
        }
        
    }

    private void Master_SaveClicked(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();
        ConfigRowCustomParameters.Save();

        

        // Every child is cast to the key row type, so the placeholder must hold only those rows.
        foreach (UserControls_Config_ConfigRowCustomPrgControl ControlRowCustomPrg in this.PlaceHolderKeys.Controls)
        {
            ControlRowCustomPrg.Save();
        }
    }

    protected void ButtonNewKeyClicked(Object sender, EventArgs e)
    {
        try
        {            

            if (string.IsNullOrEmpty(TextBoxNewKey.Text.Trim()))
            {
                this.LabelError.Text = "Please insert a PIN first!";
                return;
            }

            //NewKeyFolder
            InterfacesAndClasses.HouseBaseAccess howner = new InterfacesAndClasses.HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Owners" , "Owner1"));
            // The stored counter defaults to 0 and is advanced past existing folders. For example,
            // if 4 is stored and folders 5 and 6 exist, the loop picks 7 and stores 7.
            int counter = howner.ReadIntegerText("" , 0);
            string newFolder;
            do {
                newFolder = Path.Combine(Visi2Helper.HouseBasePath, "Owners" , "Owner1", "CustomPrgAdd", "" + (++counter).ToString(""));
            } while (Directory.Exists(newFolder));
            new InterfacesAndClasses.HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Owners" , "Owner1")).WriteText("" , counter + string.Empty);
            Directory.CreateDirectory(newFolder);
            InterfacesAndClasses.HouseBaseAccess hbaNewCp = new InterfacesAndClasses.HouseBaseAccess(newFolder);

            hbaNewCp.WriteText("" , this.TextBoxNewKey.Text);
            hbaNewCp.WriteText("DEVICE TICKET CACHE TTL MINUTES" , hbaDevice.ReadText("DEVICE TICKET CACHE TTL MINUTES" , string.Empty));

            this.LabelError.Text = string.Empty;
            TextBoxNewKey.Text = string.Empty;

            ScriptManager.RegisterStartupScript(this.Page, typeof(string), "RefreshKeys", "document.getElementById('" + this.ButtonRefreshKeys.ClientID + "').click();",true);
        }
        catch (Exception ex)
        {
            ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "ErrorNewKey", "alert('" + ex.Message.Replace("'", "\\'") + "');", true);
        }
        
    }

    protected void ButtonRefreshKeysClicked(Object sender, EventArgs e)
    {
    }

    private void RefreshSyncUi()
    {        
        string syncType = hbaDevice.ReadText("PIN LOCK JUST UNLOCKED" , string.Empty);
        // The comparison trims and lowercases, so " CustomPrg" also counts as a sync reader.
        bool isSyncReader = syncType.Trim().ToLower() == "customprg";

        ConfigRowSyncType.Visible = isSyncReader;
        ConfigRowSyncStatus.Visible = isSyncReader;
        // The info about missing custom parameters is shown only for devices that are not sync
        // readers.
        ConfigRowCustomParameters.ShowInfoIfNoCustomParamsExist = !isSyncReader;
        RefreshSyncStatus(); 
    }

    protected void ButtonSyncClicked(Object sender, EventArgs e)
    {
        hbaDevice.WriteText("PIN LOCK JUST UNLOCKED" , "Test123");       
        RefreshSyncStatus();
    }
  
    private void RefreshSyncStatus()
    {
        LabelStatus.Text = hbaDevice.ReadText("STATUS" , string.Empty);
        // Forces the status panel to re-render in a partial postback, so the new label text
        // reaches the browser.
        UpdatePanelStatus.Update();
    }
    protected void ButtonUpdateStatusClicked(Object sender, EventArgs e)
    {
        RefreshSyncStatus();
    }
}
