/*
 * Sends the mobile start page on to the tab the user last had open, read from the
 * Visi2MobileMainTab cookie that the tab pages write on load. Without that cookie it opens the map
 * and passes on any Map query value.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using ASP;

public partial class Panels_Mobile_Default : Visi2PageBase
{
    #region Methods

    protected void Page_Load(object sender, EventArgs e)
    {
        string lastActiveTab = Visi2Helper.ReadCookie(Request, "Visi2MobileMainTab");
        if (!string.IsNullOrEmpty(lastActiveTab))
        {
            // A cookie value that matches no case redirects nowhere, and this page then renders as
            // it is.
            switch (lastActiveTab)
            {
                case "Topo":
                    // Labels match the values the tab pages store, e.g. Assistants.aspx writes
                    // Assist and ShowVideo.aspx writes Video.
                    Response.Redirect("ShowMap.aspx");
                    break;
                case "Assist":
                    Response.Redirect("Assistants.aspx");
                    break;
                case "Panel":
                    Response.Redirect("ShowPanel.aspx");
                    break;
                case "Media":
                    Response.Redirect("ShowMedia.aspx");
                    break;
                case "Video":
                    Response.Redirect("ShowVideo.aspx");
                    break;
                case "Energy":
                    Response.Redirect("Energy.aspx");
                    break;
            }
        }
        else
        {
            string mapUrl = "ShowMap.aspx";
            if (!string.IsNullOrEmpty(Request.QueryString["Map"]))
            {
                // The value is appended as read, e.g. ?Map=Floor1 gives ShowMap.aspx?Map=Floor1.
                mapUrl += "?Map=" + Request.QueryString["Map"];
            }
            Response.Redirect(mapUrl);
        }
    }

    #endregion Methods

    #region Properties

    protected new DefaultProfile Profile
    {
        get { return (DefaultProfile)base.Context.Profile; }
    }

    protected new global_asax ApplicationInstance
    {
        get { return (global_asax)base.Context.ApplicationInstance; }
    }

    #endregion Properties
}
