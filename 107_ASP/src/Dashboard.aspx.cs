/*
 * Builds the mobile dashboard page. After a rights check it adds a title entry and loads every
 * map, panel, media tube, video consumer and info panel into lists. It then renders the user's
 * favorites and most-used pages as clickable divs in PlaceHolderMenus, and finally points the
 * iframe at the computer dashboard. The lists must be filled before LoadFavorites and LoadMostUsed
 * run, because InitFav reads them to check visibility and to find display names. Both loaders go
 * through InitFav. It turns one record into a URL, description and icon, or returns false when the
 * entry is not permitted, not shown on mobile, or unknown.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using HouseBaseData.Controls;
using static HouseBaseData.Controls.HBFavorites;
using HouseBaseData.Enum;
using HouseBaseData.Maps;
using HouseBaseData.Panel;
using HouseBaseData.Panel.PC_InfoWeb;
using HouseBaseData.Actors;

public partial class mobile_Dashboard : Visi2PageBase
{
    /// <summary>
    /// The Page Profile loaded in the Master page
    /// </summary>
    protected DefaultProfile Profile
    {
        // The cast throws InvalidCastException if the context profile is not a DefaultProfile.
        get { return (DefaultProfile)Context.Profile; }
    }

    /// <summary>
    /// The current ApplicationManager
    /// </summary>
    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }
    
    /// <summary>
    /// The masterpage for this page
    /// </summary>
    public new ASP.masterpages_mobile_master Master { get { return ((ASP.masterpages_mobile_master)(base.Master)); } }

    /// <summary>
    /// The five lists below are filled in Page_Load and only read by InitFav, so they must be
    /// assigned before any favorite is rendered.
    /// </summary>
    List<HBMap> Maps { get; set; }
    List<HBPanel> Panels { get; set; }
    List<HBMediaTube> Tubes { get; set; }
    List<HBMediaConsumer> Videos { get; set; }
    List<HBInfoPanel> Infos { get; set; }

    /// <summary>
    /// Page Load event
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Checks the rights.
        if (!SecurityHelper.HasRight(TopLevelCategories.Dashboard, UserRightCategory.Show))
        {
            // Response.Redirect(string) ends the response, so a user without the Show right never
            // reaches the menu building below.
            Response.Redirect("Default.aspx");
        }

        // The title entry is added first, so every favorite and most-used entry appears after it
        // in PlaceHolderMenus.
        HtmlGenericControl div = new HtmlGenericControl("div");
        div.Attributes["class"] = "TitleTextContent";
        div.InnerText = "Dashboard";
        div.Attributes["data-menuid"] = "Dashboard";
        div.Attributes["data-menuindex"] = "Dashboard";
        // With true, JavaScriptStringEncode wraps the raw URL in double quotes, so the click sets
        // the opener window's location to this page's own address.
        div.Attributes["onclick"] = "window.opener.location.href=" + HttpUtility.JavaScriptStringEncode(Request.RawUrl, true);
        PlaceHolderMenus.Controls.Add(div);

        // These lookups must precede LoadFavorites and LoadMostUsed, since InitFav calls Any/First
        // on these lists and would fail on null.
        Maps = HBMap.FindAll();
        Panels = HBPanel.FindAll();
        Tubes = HBMediaTube.FindAll(false, null, "");
        Videos = HBMediaConsumer.FindAll();
        Infos = HBInfoPanel.FindAll();

        // The same favorites list is given to LoadMostUsed, which passes it on to FindMostUsed.
        List<Favorite> favorites = HBFavorites.FindAllMapped(null);

        LoadFavorites(favorites);
        LoadMostUsed(favorites);

        IFrame.Attributes["src"] = Page.ResolveUrl("~/Panels/Computer/Dashboard/Dashboard.aspx");
    }

    /// <summary>
    /// Renders each favorite in the seven handled categories; an empty list renders nothing, and
    /// InitFav's result is ignored here, so rejected favorites are simply skipped.
    /// </summary>
    private void LoadFavorites(List<Favorite> favorites)
    {
        if (favorites.Any())
        {
            // Highest Index first: favorites with Index 1, 3, 2 are appended in the order 3, 2, 1.
            foreach (Favorite fav in favorites.OrderByDescending(o => o.Index))
            {
                switch (fav.Type)
                {
                    case TopLevelCategories.Building:
                    case TopLevelCategories.Assistent:
                    case TopLevelCategories.Panel:
                    case TopLevelCategories.Audio:
                    case TopLevelCategories.Video:
                    case TopLevelCategories.Information:
                    case TopLevelCategories.Configuration:
                        InitFav(fav, null);
                        break;
                }
            }
        }
    }

    /// <summary>
    /// Renders most-used pages until MostUsedAmmount entries have been added to the menu.
    /// </summary>
    private void LoadMostUsed(List<Favorite> favorites)
    {
        int max = new HBFavorites().MostUsedAmmount;

        int cont = 0;

        // Records whose type is not among the seven cases are passed over but still reach the
        // limit check below.
        foreach (MostUsed mostUsed in new HBFavorites().FindMostUsed(30, favorites))
        {
            switch (mostUsed.Type)
            {
                case TopLevelCategories.Building:
                case TopLevelCategories.Assistent:
                case TopLevelCategories.Panel:
                case TopLevelCategories.Audio:
                case TopLevelCategories.Video:
                case TopLevelCategories.Information:
                case TopLevelCategories.Configuration:
                    // Only entries InitFav actually rendered count toward the limit, so rejected
                    // or hidden pages do not use up the quota.
                    if(InitFav(null, mostUsed))
                    {
                        cont++;
                    }
                    break;
            }

            // Checked after each record; with max 5, the loop stops as soon as the fifth entry has
            // been rendered.
            if(cont >= max)
            {
                break;
            }
        }
    }

    /// <summary>
    /// Takes a favorite or a most-used record; if both are given, the favorite's values win.
    /// Returns true only when a div was added.
    /// </summary>
    private bool InitFav(Favorite favorite, MostUsed mostUsed)
    {
        if(favorite == null && mostUsed == null)
        {
            return false;
        }

        string url = string.Empty;
        TopLevelCategories topLevel = favorite != null ? favorite.Type : mostUsed.Type;
        // Favorites contribute NodeName and their own description, while most-used records
        // contribute Page and an empty description, which the branches below fill with a display
        // name.
        string name = favorite != null ? favorite.NodeName : mostUsed.Page;
        string description = favorite != null ? favorite.Description : "";
        // The "G" format yields the enum member's name, so the default icon depends on the
        // category alone.
        string icon = Visi2Helper.GetMainMenuIcon(topLevel.ToString("G"));
        
        switch (topLevel)
        {
            case TopLevelCategories.Building:
                string map = "";
                string room = "";
                // A name "map=Ground" gives map "Ground" and no room; names starting with "room="
                // are split into room and map by EnumHelper.GetBetween.
                if (name.StartsWith("map="))
                {
                    map = name.Substring("map=".Length);
                }
                else if(name.StartsWith("room="))
                {
                    room = EnumHelper.GetBetween(name, "room=", "|", true, true, false);
                    map = EnumHelper.GetBetween(name, "map=", "", true, true, false);

                    // A map result equal to the whole name is treated as no map, leaving a
                    // room-only entry.
                    if(map.Equals(name))
                    {
                        map = "";
                    }
                }

                //check topo access
                if(!string.IsNullOrWhiteSpace(map))
                    if(SecurityHelper.HasRight(TopLevelCategories.Building, map))
                        if (Maps.Any(o => o.EntryName.Equals(map)))
                            if (Maps.First(o => o.EntryName.Equals(map)).DisplayOnMobile)
                                if (!Maps.First(o => o.EntryName.Equals(map)).IsHidden)
                                {
                                }
                                else return false;
                            else return false;
                        else return false;
                    else return false;

                // Any non-empty map has passed the nested checks above: right granted, listed in
                // Maps, DisplayOnMobile and not hidden. Three URL forms follow, and the last
                // branch also catches a name that matched neither prefix.
                if (string.IsNullOrWhiteSpace(room) && !string.IsNullOrWhiteSpace(map))
                {
                    // With the application at the root, map "Ground" yields
                    // "/mobile/ShowMap.aspx?map=Ground&Standalone=false", described by the map's
                    // localized name unless the favorite has its own description.
                    url = Page.ResolveUrl("~") + "mobile/ShowMap.aspx?map=" + Visi2Helper.UrlEncode(map) + "&Standalone=false";
                    description = string.IsNullOrWhiteSpace(description) ?
                        Maps.First(o => o.EntryName.Equals(map)).LocalizedDisplayName : description;
                }
                else if (!string.IsNullOrWhiteSpace(room) && string.IsNullOrWhiteSpace(map))
                {
                    url = Page.ResolveUrl("~") + "mobile/ShowMap.aspx?room=" + Visi2Helper.UrlEncode(room) + "&Standalone=false";
                    description = string.IsNullOrWhiteSpace(description) ? room : description;
                    // Room entries get no icon class and fall back to the room name as
                    // description.
                    icon = "";
                }
                else
                {
                    url = Page.ResolveUrl("~") + "mobile/ShowMap.aspx?room=" + Visi2Helper.UrlEncode(room) + "&map=" + Visi2Helper.UrlEncode(map) + "&Standalone=false";
                    description = string.IsNullOrWhiteSpace(description) ? room : description;
                    icon = "";
                }
                string topoId = "Topo" + Visi2Helper.GetStringWithoutSpecialChars(name);
                break;
            case TopLevelCategories.Panel:
                // A panel is listed only with the right, an entry in Panels, DisplayOnMobile set
                // and IsHidden clear; any failure drops it.
                if (!SecurityHelper.HasRight(TopLevelCategories.Panel, name))
                    return false;
                if (Panels.Any(o => o.EntryName.Equals(name)))
                    if (Panels.First(o => o.EntryName.Equals(name)).DisplayOnMobile)
                        if (!Panels.First(o => o.EntryName.Equals(name)).IsHidden)
                        {
                        }
                        else return false;
                    else return false;
                else return false;

                url = Page.ResolveUrl("~") + "mobile/ShowPanel.aspx?Panel=" + Visi2Helper.UrlEncode(name) + "&HideButtons=false&Standalone=false";
                string panelId = "Panel" + Visi2Helper.GetStringWithoutSpecialChars(name);
                description = string.IsNullOrWhiteSpace(description) ?
                        Panels.First(o => o.EntryName.Equals(name)).LocalizedDisplayName : description;
                break;
            case TopLevelCategories.Audio:
                if (!SecurityHelper.HasRight(TopLevelCategories.Audio, name))
                    return false;
                // Audio tubes are dropped when missing from Tubes or flagged DontShowOnPda.
                if (Tubes.Any(o => o.EntryName.Equals(name)))
                    if (!Tubes.First(o => o.EntryName.Equals(name)).DontShowOnPda)
                    {
                    }
                    else return false;
                else return false;

                url = Page.ResolveUrl("~") + "mobile/ShowMedia.aspx?mediatube=" + Visi2Helper.UrlEncode(name);
                string tubeId = "Audio" + Visi2Helper.GetStringWithoutSpecialChars(name);
                description = string.IsNullOrWhiteSpace(description) ?
                        Tubes.First(o => o.EntryName.Equals(name)).LocalizedDisplayName : description;
                break;
            case TopLevelCategories.Video:
                if (!SecurityHelper.HasRight(TopLevelCategories.Video, name))
                    return false;
                // Video consumers follow the same rule as audio, checked against Videos.
                if (Videos.Any(o => o.EntryName.Equals(name)))
                    if (!Videos.First(o => o.EntryName.Equals(name)).DontShowOnPda)
                    {
                    }
                    else return false;
                else return false;

                url = Page.ResolveUrl("~") + "mobile/ShowVideo.aspx?consumer=" + Visi2Helper.UrlEncode(name);
                string videoId = "Video" + Visi2Helper.GetStringWithoutSpecialChars(name);
                description = string.IsNullOrWhiteSpace(description) ?
                        Videos.First(o => o.EntryName.Equals(name)).LocalizedDisplayName : description;
                break;
            case TopLevelCategories.Information:
                if (!SecurityHelper.HasRight(TopLevelCategories.Information, name))
                    return false;
                // Info panels need only the right and an entry in Infos; no mobile-visibility flag
                // is checked.
                if (!Infos.Any(o => o.EntryName.Equals(name)))
                    return false;

                url = Page.ResolveUrl("~") + "mobile/ShowInfoPanel.aspx?Panel=" + Visi2Helper.UrlEncode(name);
                string infoId = "Info" + Visi2Helper.GetStringWithoutSpecialChars(name);
                description = string.IsNullOrWhiteSpace(description) ?
                        Infos.First(o => o.EntryName.Equals(name)).LocalizedDisplayName : description;
                break;
            case TopLevelCategories.Assistent:
                // The name must parse, ignoring case, as an Assistants value before the right is
                // checked; the {URL} placeholder is then replaced with the name as given, without
                // UrlEncode.
                url = Page.ResolveUrl("~") + "mobile/Assistants.aspx?Name={URL}";
                Assistants assistId;
                if (!Enum.TryParse<Assistants>(name, true, out assistId))
                    return false;
                if (!SecurityHelper.HasRight(assistId, true, UserRightCategory.Show))
                    return false;
                url = url.Replace("{URL}", name);
                string assistantId = "Assistant" + Visi2Helper.GetStringWithoutSpecialChars(name);
                // The localized assistant name and icon always replace any favorite description
                // and the category icon.
                description = Visi2Helper.GetAssistNameLocalized(name);
                icon = Visi2Helper.GetAssistIcon(assistId.ToString("G"));
                break;
            // Same parsing and right check as assistants, against the Configuration enum; the
            // category icon is kept.
            case TopLevelCategories.Configuration:
                url = Page.ResolveUrl("~") + "mobile/Configurations.aspx?Name={URL}";
                Configuration configId;
                if (!Enum.TryParse<Configuration>(name, true, out configId))
                    return false;
                if (!SecurityHelper.HasRight(configId, true, UserRightCategory.Show))
                    return false;
                url = url.Replace("{URL}", name);
                string configurationsId = "Configuration" + Visi2Helper.GetStringWithoutSpecialChars(name);
                description = Visi2Helper.GetServiceNameLocalized(name);
                break;
        }

        // The URL stays empty only when the category matched no case above, so such records render
        // nothing.
        if(string.IsNullOrWhiteSpace(url))
        {
            return false;
        }

        // The icon is appended as a second CSS class; room entries leave it empty.
        HtmlGenericControl div = new HtmlGenericControl("div");
        div.Attributes["class"] = "TitleTextContent-Unbound " + icon;
        div.InnerText = " " + description;
        // Unlike the title entry, which targets the opener, this click navigates the current
        // window.
        div.Attributes["onclick"] = "window.location=" + HttpUtility.JavaScriptStringEncode(url, true) + ";";
        PlaceHolderMenus.Controls.Add(div);

        // The true result is what LoadMostUsed counts toward its limit.
        return true;
    }
}
