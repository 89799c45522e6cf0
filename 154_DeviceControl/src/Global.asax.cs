/*
 * ASP.NET application class whose start handler does no startup work.
 */
using System;
using System.Web.Security;
using System.Resources;
using System.Web.Profile;
using System.Data.SqlClient;
using System.Net.Sockets;
using System.Web.Configuration;
using System.Configuration.Provider;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;

public class Global : System.Web.HttpApplication
{
    /// <summary>
    /// ASP.NET calls this once per application domain, before the first request; its body is empty.
    /// </summary>
    protected void Application_Start(object sender, EventArgs e)
    {
         
    }
}
