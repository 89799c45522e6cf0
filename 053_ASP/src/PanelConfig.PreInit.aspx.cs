/*
 * Runs in PreInit, the earliest page event and the last point where a theme or master page can
 * still be set. It passes the page to AppTools.PanelPageInit before any later stage of the page
 * lifecycle.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Net.Sockets;
using System.Data.SqlClient;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using PanelInformation;
using HouseData;
using Panels;
using System.Security.Cryptography;

public partial class Panels_Computer_Assistants_PanelData_PanelConfig : System.Web.UI.Page
    {
        protected void Page_PreInit(object sender, System.EventArgs e)
        {
            // small htmls and Ajax 
            AppTools.PanelPageInit(this.Page);
        }
    }
