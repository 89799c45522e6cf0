/*
 * Code-behind for an ASP.NET user control, derived from UserControl, that holds a page-load
 * handler and four click handlers in the (object sender, EventArgs e) form that ASP.NET event
 * wiring uses.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class Panels_Computer_Assistants_Metering_ConfigMeteringRow : System.Web.UI.UserControl
{
    /// <summary>
    /// On a postback, ASP.NET raises this control's Load event before any click handler below runs.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {

    }

    protected void ButtonGoToConfig_OnClick(object sender, EventArgs e)
    {

    }

    protected void ButtonGoToTriggers_OnClick(object sender, EventArgs e)
    {

    }

    protected void ButtonDeleteMeter_OnClick(object sender, EventArgs e)
    {

    }

    protected void AddValueManualy_OnClick(object sender, EventArgs e)
    {

    }
}
