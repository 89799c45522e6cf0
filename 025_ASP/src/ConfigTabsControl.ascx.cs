/*
 * User control that stores a write-only array of tab elements, which nothing here reads.
 */
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;


public partial class UserControls_Config_ConfigTabsControl : System.Web.UI.UserControl
{
    private HtmlGenericControl[] tabs;

    public HtmlGenericControl[] Tabs
    {
        set { tabs = value; }
    }
}
