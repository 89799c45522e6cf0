/*
 * Code-behind for a vehicle configuration page. At init it takes the entry name from the query
 * string and resolves it under the house base's Sensors\Vehicles folder. It refuses any name that
 * ends up outside that folder. The resulting HouseBaseAccess is shared by five configuration tab
 * controls. The master page's save event makes each tab save in turn.
 */
using System;

using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;
using System.IO;
using HouseBaseData;


public partial class Panels_Computer_Assistants_SetVehicle_ConfigVehicle : Visi2PageBase
{
    private string _entryname;
    private InterfacesAndClasses.HouseBaseAccess _hba = null;
    private HouseBaseData.Sensors.HBVehicle _hbVehicle = null;

    protected void Page_Init(object sender, EventArgs e)
    {
        this.Master.SaveClicked += SaveClicked;

        if (!String.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
        }

        string vehiclesPath = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Vehicles");
        // Both paths are fully normalized before comparing, so a name like ..\Other resolves
        // outside Vehicles and is refused before any access object is built.
        string entryPath = Path.Combine(vehiclesPath, _entryname);
        if (!IsWithinFolder(vehiclesPath, entryPath))
            throw new AccessViolationException("Access denied!");

        _hba = new InterfacesAndClasses.HouseBaseAccess(entryPath);
        _hbVehicle = new HouseBaseData.Sensors.HBVehicle(_hba.HauseBasePath);

        this.ConfigTabCommon.Hba = _hba;
        this.ConfigTabVisu.Hba = _hba;
        this.ConfigTabPrg.Hba = _hba;
        this.ConfigTabInterface.Hba = _hba;
        this.ConfigTabFunctionDesc.Hba = _hba;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    private static bool IsWithinFolder(string baseFolder, string path)
    {
        // Trimming and then appending exactly one separator makes the folder match only as a
        // whole, so a sibling such as VehiclesOld does not count as inside.
        string root = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string full = Path.GetFullPath(path).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        // The length check refuses the folder itself, e.g. an empty or "." entry name resolving to
        // exactly Vehicles\, while Vehicles\Car1\ passes.
        return full.Length > root.Length && full.StartsWith(root, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// Runs on the master page's save event, wired up in Page_Init.
    /// </summary>
    private void SaveClicked(object sender, EventArgs e)
    {
        this.ConfigTabCommon.Save();
        this.ConfigTabVisu.Save();
        this.ConfigTabPrg.Save();
        this.ConfigTabInterface.Save();
        this.ConfigTabFunctionDesc.Save();
    }
}
