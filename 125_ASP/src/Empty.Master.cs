/*
 * Master page that, on each load, hands the current page and session to
 * Visi2Helper.SetLastAccessed and exposes its ContentPlaceHolder to content pages.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class MasterPages_Empty : System.Web.UI.MasterPage
{
    protected new DefaultProfile Profile
    {
        // The cast throws InvalidCastException if the configured profile is not a DefaultProfile.
        get { return (DefaultProfile)Context.Profile; }
    }

    protected new ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
	}

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(Page, Session);
    }

    public ContentPlaceHolder GetContentPlaceHolder()
    {
        return this.ContentPlaceHolder;
    }
}
