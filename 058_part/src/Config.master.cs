using System;
using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
/// Master page for tab groups config pages
/// </summary>
public partial class MasterPages_Config : System.Web.UI.MasterPage
{
    /// <summary>
    /// Nothing happens on load; content pages fill the placeholders.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {

    }
}
