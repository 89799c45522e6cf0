/*
 * Configuration page for a single device-control entry. During init it reads the entry address
 * from the query string, checks that it stays inside the base directory, and builds one
 * HouseBaseAccess for it. That same instance is shared with every config tab and the
 * custom-parameter row, and a save click on the master page makes each of those four controls save
 * in turn.
 */
using System;
using System.IO;
using System.Web;

using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_DeviceControl_ConfigDeviceControl : Visi2PageBase {
    private string _Address;
    private HouseBaseAccess _HBA;

    protected void Page_Init(object sender, EventArgs e) {
        // Subscribed in Page_Init so the handler exists before postback events are raised.
        Master.SaveClicked += (saveSender, saveArgs) => {
            ConfigTabCommon.Save();
            ConfigTabInterface.Save();
            ConfigTabPrg.Save();
            ConfigRowCustomParameters.Save();
        };
        if(!String.IsNullOrEmpty(Request.QueryString["address"]))
            _Address                                = Visi2Helper.UrlDecode(Request.QueryString["address"]);
        _HBA                                        = new HouseBaseAccess(CombineWithinBase(Path.Combine(Visi2Helper.HouseBasePath, "Address.text.dir", "Address.text"), _Address));
        ConfigTabCommon.Hba                         = _HBA;
        ConfigTabDeviceControl.Title                = Resources.Language.LabelInterface +" "+ HouseBaseHelper.GetDescriptionOrEntryName(_HBA);
        ConfigRowCustomParameters.HouseBaseAccess   = _HBA;
        ConfigTabInterface.Hba                      = _HBA;
        ConfigTabPrg.Hba                            = _HBA;
    }

    protected void Page_Load(object sender, EventArgs e) {
    }

    private static string CombineWithinBase(string basePath, string name) {
        string path     = Path.Combine(basePath, name);
        // The trailing separator keeps a sibling such as "Address.text2" from passing the prefix
        // test, and a name like "../x" resolves outside the base and gets a 400.
        string fullBase = Path.GetFullPath(basePath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        if(!Path.GetFullPath(path).StartsWith(fullBase, StringComparison.OrdinalIgnoreCase))
            throw new HttpException(400, "Invalid address.");
        return path;
    }
}
