/*
 * Partial class extending HouseBaseControl whose only member is an empty page load handler.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class Panels_Computer_Assistants_Sharing_SharingApiControl : HouseBaseControl
{
    /// <summary>
    /// The body is empty, so loading runs no logic from this class.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {

    }
}
