/*
 * Code-behind for the pop-up master page; its load handler does nothing, so the page's behavior
 * comes from its markup.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.Services;
using System.Linq.Expressions;
using System.Web.Configuration;

public partial class MasterPages_PopUpMain : MasterPage
{
    protected void Page_Load(object sender, EventArgs e)
    {

    }

    
}
