/*
 * Sends a browser that opens the site root to the start page for the requesting MMI panel. It uses
 * a configured fixed panel first, then a configured fixed map, and otherwise the desktop start
 * page. The panel's ViewParameter settings are read from the house base, and each fixed target is
 * used only when its name is set and its folder exists.
 */
using System;
using System.Web;
using System.IO;
using InterfacesAndClasses;

public class _Default : System.Web.UI.Page, System.Web.SessionState.IRequiresSessionState
{
    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)this.Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper h = new Visi2Helper(Request, Response);
        HouseBaseAccess a = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "MMIs", h.Panel, "ViewParameter"));
        string FixedPanel = a.ReadText("FixedPanel", string.Empty);
        string FixedPanelPath = Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_Web", FixedPanel);
        string FixedMap = a.ReadText("FixedMap", string.Empty);
        string FixedMapPath = Path.Combine(Visi2Helper.HouseBasePath, "Maps", FixedMap);
        // The emptiness check must come first because Path.Combine with an empty name yields the
        // Panels\PC_Web folder itself, which would pass Directory.Exists and redirect with no
        // panel name. When both a panel and a map are configured, the panel wins.
        if (!string.IsNullOrEmpty(FixedPanel) && Directory.Exists(FixedPanelPath))
        {
            this.Response.Redirect(this.ResolveClientUrl("~/Panels/Computer/Panel/ShowPanel.aspx?Panel=" + FixedPanel + "&HideButtons=true&Standalone=true"));
            return;
        }
        if (!string.IsNullOrEmpty(FixedMap) && Directory.Exists(FixedMapPath))
        {
            this.Response.Redirect(this.ResolveClientUrl("~/Panels/Computer/Map/ShowMap.aspx?map=" + FixedMap + "&HideButtons=true&Standalone=true"));
            return;
        }
        // The original query string is passed on so the desktop start page gets the same parameters.
        Response.Redirect(this.ResolveClientUrl("~/PC/Default.aspx" + Request.Url.Query));
    }
}
