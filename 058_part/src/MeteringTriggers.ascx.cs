/*
 * Holds a Config_MeterTriggers reference set through SetParent and declares enums naming delete
 * and archive actions for panels and a delete action for meter triggers; Page_Load does nothing.
 */
using System;
using System.Web;

using System.Web.UI;
using System.Web.UI.WebControls;

using HouseBaseData;
using Capabilities;

using System.Drawing.Imaging;



public partial class Panels_Computer_Assistants_MeterTriggers_MeteringTriggers_ascx : System.Web.UI.UserControl
{

    public enum ManagePanelUnitsType { DELETE_PANEL, DELETE_ALL_PANELS, ARCHIVE_PANELS };
    public enum ManageMeterTriggersType { DELETE_METER_TRIGGER };

    #region GLOBAL VARIABLES
    
    Config_MeterTriggers parent;

    #endregion

    #region METHODS

    //-----------------------------------------
    public void SetParent(Config_MeterTriggers parent)
    {
        this.parent = parent;
    }

    #endregion

    #region EVENTS
    
    //-----------------------------------------
    protected void Page_Load(object sender, EventArgs e)
    {
        
    }
    #endregion

}
