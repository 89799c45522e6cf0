/*
 * Shows one bus-address configuration control per interface on a super-user diagnosis page.
 * Page_Load checks the right, then loads, binds and adds a control for each interface found.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.SessionState;
using System.Configuration;
using System.Data.SqlClient;
using System.Web.Security;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Interface;

public partial class Panels_Computer_Assistants_Diagnosis_BusAddresses : Visi2PageBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // The right check runs before any control is built, so interfaces are only read after it
        // returns.
        SecurityHelper.CheckRight(HouseBaseData.Enum.Configuration.BusAddresses, ignoreUser: false, category:HouseBaseData.Enum.UserRightCategory.SuperUser);

        foreach (HBInterface hbInterface in HBInterface.FindAll(false, null))
        {
            // Each pass loads a new control instance. If no interfaces are found, the placeholder
            // stays empty.
            Panels_Computer_Assistants_Diagnosis_ConfigTabBusAddress devices = (Panels_Computer_Assistants_Diagnosis_ConfigTabBusAddress)LoadControl("ConfigTabBusAddress.ascx");
            // The interface is set before the control is added to the page.
            devices.InterfaceHb = hbInterface;
            PlaceHolderBusAddresses.Controls.Add(devices);
        }
    }
}
