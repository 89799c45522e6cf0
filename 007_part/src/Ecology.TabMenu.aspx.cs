/*
 * On each load, selects the ecology side-menu tab only while isFirstLoading is set, then always
 * disables deletion and last-session display on the master's title control.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;

public partial class Panels_Computer_Assistants_Ecology_Ecology : System.Web.UI.Page
{

    protected void Page_Load(object sender, EventArgs e)
    {
        if (SessionCookieConfiguration.isFirstLoading)
        {
            Master.TabSideMenu.SelectEcology();
        }
        Master.TabTitleControl.AllowDelete = false;
        Master.TabTitleControl.ShowLastSession = false;
    }

}
