/*
 * User control for one tab. Page_Load puts the Content template into a placeholder, Title into the
 * panel's group caption and Tab into the tab label.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;


public partial class UserControls_Config_ConfigTabControl : System.Web.UI.UserControl
{
    private ITemplate content;
    private string title;
    private string tab;

    public ITemplate Content
    {
        set { content = value; }
    }

    public string Tab
    {
        set { tab = value; }
    }

    public string Title
    {
        set { title = value; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        contentPlace.ContentTemplate = content;
        TabPanel.GroupingText = title;
        TabTitle.Text = tab;
    }
}
