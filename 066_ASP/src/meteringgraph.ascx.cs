using HouseBaseData;
using HouseBaseData.Sensors.Trigger;
using System;


public class Panels_Computer_Assistants_Metering_MeteringGraph : System.Web.UI.UserControl
{
    protected UserControls_GraphControl Graph;

    protected void Page_Load(object sender, EventArgs e)
    {
        // The graph URL is set only on the first load, and it is already wrapped in double quotes.
        if (!IsPostBack)
        {
            Graph.SetRequestUrl("\"/Visi2/Panels/Computer/Assistants/metering/MeteringGraph.ascx/GetDataForDuration\"");
            
        }
    }
}
