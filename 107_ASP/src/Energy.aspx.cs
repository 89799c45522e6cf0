/*
 * Builds the mobile energy tab: it registers its client script, sends users without the energy
 * Show right to Default.aspx, then renders the overview and diagrams menu entries with the
 * selected one first, and points the iframe at the matching energy page. The selection lives in
 * HiddenFieldSelectedMenuId. On first load it is seeded from the Visi2MobileTabEnergy cookie or
 * "EnergyFlow", and after every load it is written back to that cookie, so a later visit reopens
 * the same tab.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using Resources;

public partial class Panels_Mobile_Energy : Visi2PageBase
{
    protected void Page_Init(object sender, EventArgs e)
    {
        ScriptReference scriptRef = new ScriptReference("~/mobile/scripts/mobile-energy.js?rev16382");
        // The Contains guard adds the reference only when the page's ScriptManager doesn't already
        // hold it.
        if (!ScriptManager.GetCurrent(this.Page).Scripts.Contains(scriptRef))
        {
            ScriptManager.GetCurrent(this.Page).Scripts.Add(scriptRef);
        }

        if (!SecurityHelper.HasRight(HouseBaseData.Enum.TopLevelCategories.Energy,
                                     HouseBaseData.Enum.UserRightCategory.Show))
        {
            // This is here to prevent users who logout from seeing the page for a while before there
            // master page goes hay wire
            Response.Redirect("Default.aspx");
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Records Energy as the last main tab on every request, postbacks included.
        Visi2Helper.WriteCookie(Response, "Visi2MobileMainTab", "Energy");

        // On postback the hidden field keeps the value the client posted, so the cookie is only
        // read on the first request.
        if (!IsPostBack)
        {
            if (!string.IsNullOrEmpty(Visi2Helper.ReadCookie(Request, "Visi2MobileTabEnergy")))
            {
                HiddenFieldSelectedMenuId.Value = Visi2Helper.ReadCookie(Request, "Visi2MobileTabEnergy");
            }
            else
            {
                HiddenFieldSelectedMenuId.Value = "EnergyFlow";
            }
        }

        InitMenus();
    }

    private void InitMenus()
    {
        DateTime startTime = DateTime.Now;

        // i gives each entry its fixed position as data-menuindex ("0" for EnergyFlow, "1" for
        // EnergyMonitor), whatever order they are displayed in.
        int i = 0;
        var l = new List<HtmlGenericControl>();

        l.Add(InitMenuEntry(Resource.OVERVIEW, "EnergyFlow", (i++).ToString()));
        l.Add(InitMenuEntry(Resource.DIAGRAMS, "EnergyMonitor", (i++).ToString()));

        // Moves the selected entry to the front: with EnergyMonitor selected, the placeholder gets
        // EnergyMonitor, then EnergyFlow. The Remove inside the foreach is followed at once by
        // break, so enumeration never continues over the changed list. If nothing matches, both
        // entries are added in their original order.
        foreach (HtmlGenericControl c in l)
        {
            if (HiddenFieldSelectedMenuId.Value == c.Attributes["data-menuid"])
            {
                PlaceHolderMenus.Controls.Add(c);
                l.Remove(c);
                break;
            }
        }

        foreach (HtmlGenericControl c in l)
        {
            PlaceHolderMenus.Controls.Add(c);
        }

        // Persists the current selection, including one the client changed on postback.
        Visi2Helper.WriteCookie(Response, "Visi2MobileTabEnergy", HiddenFieldSelectedMenuId.Value);

        // Times only the menu building, formatted to one decimal, e.g. "3.2ms".
        HiddenFieldLoadingTime.Value = DateTime.Now.Subtract(startTime).TotalMilliseconds.ToString("0.0") + "ms";
    }

    #region Menu Entries

    private bool HasRightEnergy
    {
        get
        {
            return SecurityHelper.HasRight("Energy_Show", null);
        }
    }

    /// <summary>
    /// Besides building one menu div, every call sets the iframe source from the hidden field
    /// alone, whatever id is passed. If the selection matches neither known id, or the user lacks
    /// Energy_Show, src is left unset.
    /// </summary>
    private HtmlGenericControl InitMenuEntry(string text, string id, string index)
    {
        HtmlGenericControl c = new HtmlGenericControl("div");
        c.Attributes["class"] = "TitleTextContent";
        c.InnerText = " " + text;
        c.Attributes["data-menuid"] = id + string.Empty;
        c.Attributes["data-menuindex"] = index + string.Empty;

        if (HiddenFieldSelectedMenuId.Value.Equals("EnergyFlow", StringComparison.CurrentCultureIgnoreCase) && HasRightEnergy)
        {
            IFrame.Attributes["src"] = this.Page.ResolveUrl("~/Panels/Computer/Assistants/Energy/EnergyFlow.aspx?MobileView=true");
        }

        if (HiddenFieldSelectedMenuId.Value.Equals("EnergyMonitor", StringComparison.CurrentCultureIgnoreCase) && HasRightEnergy)
        {
            IFrame.Attributes["src"] = this.Page.ResolveUrl("~/Panels/Computer/Assistants/Energy/EnergyMonitor.aspx?MobileView=true");
        }

        return c;
    }
    #endregion
}
