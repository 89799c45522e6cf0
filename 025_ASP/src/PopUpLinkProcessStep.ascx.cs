/*
 * User control whose write-only properties take a Processes value, a Panel to open and two counts.
 * None of these values are read in this code.
 */
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using HausausbauData;


public partial class Panels_Computer_Assistants_SetProcess_LinkProcessStep : System.Web.UI.UserControl
{
    private Processes processes;
    private Panel panelToOpen;
    private int rowCnt;
    private int columnCount;


    public int ColumnCount
    {
        set { columnCount = value; }
    }

    public int RowCnt
    {
        set { rowCnt = value; }
    }

    public Panel PanelToOpen
    {
        set { panelToOpen = value; }
    }

    public Processes Processes
    {
        set { processes = value; }
    }
}
