/*
 * Pop-up page that, on every load, requires the current user to hold the Add right in the Building
 * category before handling its Integrate and Cancel button events.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.Security;
using ScriptRunner;
using System.Web.Configuration;
using System.Data.SqlTypes;
using HB = HouseBaseData;

public partial class Panels_Computer_Map_PopUpPlanBuyIntegrate : Visi2PageBase
{
     #region Page_Load

    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(HB.Enum.TopLevelCategories.Building, HB.Enum.UserRightCategory.Add);       
    }
    #endregion

    protected void IntegrateButton_OnClick(object sender, EventArgs e)
    {

    }

    protected void ButtonCancel_OnClick(object sender, EventArgs e)
    {
        
    }
}
