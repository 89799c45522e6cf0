/*
 * Renders the mobile panel tab: a menu entry for each panel the user may see on mobile, plus an
 * iframe showing the selected one. Page_Init registers the script, redirects users without the
 * Panel Show right, and filters HBPanel.FindAll() into _hbPanels. Page_Load then builds the menus
 * from that list. The selection comes from the Panel query string, then the Visi2MobileTabPanel
 * cookie, then the first allowed panel, and is stored back in that cookie.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using Resources;
using HouseBaseData;
using HouseBaseData.Panel;

public partial class Panels_Mobile_ShowPanel : Visi2PageBase
{
    /// <summary>
    /// Allowed panels in FindAll order. Page_Init fills this list and InitPanels and InitPanel read
    /// it, so Page_Init must run first. Each page instance, and so each request, starts with an
    /// empty list.
    /// </summary>
    List<HBPanel> _hbPanels = new List<HBPanel>();

    protected void Page_Init(object sender, EventArgs e)
    {
        ScriptReference scriptRef  = new ScriptReference("~/mobile/scripts/mobile-panels.js?rev16382");
        if (!ScriptManager.GetCurrent(this.Page).Scripts.Contains(scriptRef))
        {
            ScriptManager.GetCurrent(this.Page).Scripts.Add(scriptRef);
        }

        if (!SecurityHelper.HasRight(HouseBaseData.Enum.TopLevelCategories.Panel,
                                     HouseBaseData.Enum.UserRightCategory.Show))
        {
            // This is here to prevent users who logout from seeing the page for a while before there
            // master page goes hay wire
            Response.Redirect("Default.aspx");
        }

        // A panel qualifies only if it is flagged for mobile, is not hidden, and the user has a
        // right on its entry name.
        foreach (HBPanel hbPanel in HBPanel.FindAll())
        {
            if (hbPanel.DisplayOnMobile && !hbPanel.IsHidden
                && SecurityHelper.HasRight(HouseBaseData.Enum.TopLevelCategories.Panel, hbPanel.EntryName))
            {
                _hbPanels.Add(hbPanel);
            }
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.WriteCookie(Response, "Visi2MobileMainTab", "Panel");

        InitPanels();
    }

    private void InitPanels()
    {
        DateTime startTime = DateTime.Now;

        // With no allowed panels, no menus are rendered, no cookie is written and the loading time
        // stays empty.
        if (_hbPanels.Count == 0)
        {
            return;
        }

        // Priority on first load is the URL-decoded query string, then the cookie, then the first
        // allowed panel. Postbacks keep the posted value.
        if (!IsPostBack)
        {
            if (!string.IsNullOrEmpty(Request.QueryString["Panel"]))
            {
                HiddenFieldSelectedMenuId.Value = Visi2Helper.UrlDecode(Request.QueryString["Panel"]);
            }
            else if (!string.IsNullOrEmpty(Visi2Helper.ReadCookie(Request, "Visi2MobileTabPanel")))
            {
                HiddenFieldSelectedMenuId.Value = Visi2Helper.ReadCookie(Request, "Visi2MobileTabPanel");
            }
            else
            {
                HiddenFieldSelectedMenuId.Value = _hbPanels[0].EntryName;
            }
        }

        HBPanel selectedHBPanel = new HBPanel(HiddenFieldSelectedMenuId.Value);

        // A selection naming a missing panel, or one filtered out in Page_Init, throws instead of
        // falling back. The name match is ordinal and case-sensitive.
        if (!selectedHBPanel.Exists()
            || !_hbPanels.Any(p => string.Equals(p.EntryName, selectedHBPanel.EntryName)))
        {
            throw new Exception("Panel " + HiddenFieldSelectedMenuId.Value + " does not exist or no enough user rights");
        }

        // The selected panel's entry goes first and sets the iframe. The loop adds the rest in
        // list order and skips the selected one by entry name, so it appears only once.
        InitPanel(selectedHBPanel, true);
        foreach (HBPanel hbPanel in _hbPanels)
        {
            if (!string.Equals(selectedHBPanel.EntryName, hbPanel.EntryName))
            {
                InitPanel(hbPanel);
            }
        }

        Visi2Helper.WriteCookie(Response, "Visi2MobileTabPanel", selectedHBPanel.EntryName);

        HiddenFieldLoadingTime.Value = DateTime.Now.Subtract(startTime).TotalMilliseconds.ToString("0.0") + "ms";
    }

    private void InitPanel(HBPanel hbPanel, bool isSelected = false)
    {
        HtmlGenericControl c = new HtmlGenericControl("div");
        c.Attributes["class"] = "TitleTextContent";
        c.InnerText = hbPanel.LocalizedDescription;
        c.Attributes["data-menuid"] = hbPanel.EntryName;
        // The index is the panel's position found by IndexOf in _hbPanels, not its position in the
        // placeholder.
        c.Attributes["data-menuindex"] = _hbPanels.IndexOf(hbPanel) + string.Empty;

        PlaceHolderMenus.Controls.Add(c);

        if (isSelected)
        {
            // The entry name is URL-encoded into the embedded page's query string.
            IFrame.Attributes["src"] = this.Page.ResolveUrl("~/Panels/Computer/Panel/ShowPanel.aspx?Panel=" + Visi2Helper.UrlEncode(hbPanel.EntryName) + "&HideButtons=true&Standalone=false");
        }
    }
}
