/*
 * Builds the dashboard configuration view from six categories: buildings, assistants, panels,
 * audio, video and information. For each favorite returned by HBFavorites.FindAll, it loads a
 * DashboardConfigItem control marked as added and places it in its category's placeholder. It then
 * appends every remaining catalog entry or Assistants enum value as not added. Entries that are
 * not added can be flagged as recommended from the most-used statistics. Sections for panels,
 * audio, video and info that end up empty are hidden, and the button sends the current iframe to
 * the top-level dashboard config page with a return address.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using HouseBaseData.Maps;
using HouseBaseData.Panel;
using HouseBaseData.Panel.PC_InfoWeb;

public partial class Panels_Computer_Dashboard_DashboardConfig : System.Web.UI.UserControl
{

    #region Propertys

    /// <summary>
    /// Hides the inherited member with a typed version by casting the current context's application
    /// instance to the generated global_asax class.
    /// </summary>
    protected new ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)Context.ApplicationInstance;
        }
    }
    /// <summary>
    /// Casts the context profile to the default profile type so profile properties can be read
    /// without casting at each use.
    /// </summary>
    protected new System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return (System.Web.Profile.DefaultProfile)Context.Profile;
        }
    }

    /// <summary>
    /// Filled in Page_Load and read twice there: first to find descriptions for saved favorites,
    /// then to list the entries not yet added. These lists are null until Page_Load has run.
    /// </summary>
    private List<HBPanel> Panels { get; set; }
    private List<HBMediaTube> Tubes { get; set; }
    private List<HBMediaConsumer> Videos { get; set; }
    private List<HBInfoPanel> Infos { get; set; }

    #endregion
    #region Page Events

    protected void Page_Load(object sender, EventArgs e)
    {
        var board = new HBDashboard(false);

        // A stored amount of 0 selects the first list item. Any other number must match an item's
        // value text; for example, 5 selects the item whose value is "5".
        var ammount = new HBFavorites().MostUsedAmmount;
        if (ammount == 0)
        {
            AmmountMostUsedToDisplay.SelectedIndex = 0;
        }
        else
        {
            AmmountMostUsedToDisplay.SelectedValue = ammount.ToString();
        }



        // Holds the node names already shown as favorites, one list per category, so the later
        // loops skip them. Those skip checks use List.Contains, which is case-sensitive, while the
        // description lookups ignore case.
        List<string> addedMaps = new List<string>();
        List<string> addedAssistants = new List<string>();
        List<string> addedPanels = new List<string>();
        List<string> addedAudio = new List<string>();
        List<string> addedVideo = new List<string>();
        List<string> addedInfo = new List<string>();

        // The map list stays local because only the building code uses it. The other catalogs are
        // kept in properties.
        var allMaps = HBMap.FindAll();
        Panels = HBPanel.FindAll();
        Tubes = HBMediaTube.FindAll(false, null, "");
        Videos = HBMediaConsumer.FindAll();
        Infos = HBInfoPanel.FindAll();

        // Every saved favorite becomes an item with IsAdded true. These items are added to the
        // placeholders before the remaining entries, so they appear first in each section.
        foreach (var boardMap in HBFavorites.FindAll(null))
        {
            var nodeName = boardMap.NodeName;
            // Each item is a fresh instance of the user control, loaded by a path relative to this
            // control.
            var mapController = (Panels_Computer_Dashboard_DashboardConfigItem)LoadControl("DashboardConfigItem.ascx");
            // A null or whitespace description is replaced by an empty string, so the fallback
            // checks below only need IsNullOrWhiteSpace.
            mapController.Favorite = new HBFavorites.Favorite
            {
                NodeName = nodeName,
                Type = boardMap.Type,
                IsAdded = true,
                Index = boardMap.Index,
                Description = !string.IsNullOrWhiteSpace(boardMap.Description) ? boardMap.Description : ""
            };

            // A favorite whose Type matches none of these cases still gets a control, but the
            // control is never added to a placeholder, so it is not rendered.
            switch (boardMap.Type)
            {
                case TopLevelCategories.Building:
                    addedMaps.Add(nodeName);
                    //Do Descriptions
                    if (string.IsNullOrWhiteSpace(mapController.Favorite.Description))
                    {
                        // Looks up the first map whose EntryName matches case-insensitively. If
                        // none matches, the description stays empty.
                        if (allMaps.Any(o => o.EntryName.Equals(nodeName, StringComparison.CurrentCultureIgnoreCase)))
                            mapController.Favorite.Description = allMaps.First(o => o.EntryName.Equals(nodeName, StringComparison.CurrentCultureIgnoreCase)).LocalizedDisplayName;
                    }
                    BuildingSectionPlaceHolder.Controls.Add(mapController);
                    break;

                case TopLevelCategories.Assistent:
                    addedAssistants.Add(nodeName);
                    if (string.IsNullOrWhiteSpace(mapController.Favorite.Description))
                    {
                        // Assistant descriptions come from the localized assistant name with every
                        // "|" character removed.
                        mapController.Favorite.Description = Visi2Helper.GetAssistNameLocalized(nodeName).Replace("|", "");
                    }

                    AssistantsPlaceHolder.Controls.Add(mapController);
                    break;

                case TopLevelCategories.Panel:
                    addedPanels.Add(nodeName);
                    if (string.IsNullOrWhiteSpace(mapController.Favorite.Description))
                    {
                        if (Panels.Any(o => o.EntryName.Equals(nodeName, StringComparison.CurrentCultureIgnoreCase)))
                            mapController.Favorite.Description = Panels.First(o => o.EntryName.Equals(nodeName, StringComparison.CurrentCultureIgnoreCase)).LocalizedDisplayName;
                    }
                    PanelsPlaceHolder.Controls.Add(mapController);
                    break;
                case TopLevelCategories.Audio:
                    addedAudio.Add(nodeName);
                    if (string.IsNullOrWhiteSpace(mapController.Favorite.Description))
                    {
                        if (Tubes.Any(o => o.EntryName.Equals(nodeName, StringComparison.CurrentCultureIgnoreCase)))
                            mapController.Favorite.Description = Tubes.First(o => o.EntryName.Equals(nodeName, StringComparison.CurrentCultureIgnoreCase)).LocalizedDisplayName;
                    }
                    AudioPlaceHolder.Controls.Add(mapController);
                    break;
                case TopLevelCategories.Video:
                    addedVideo.Add(nodeName);
                    if (string.IsNullOrWhiteSpace(mapController.Favorite.Description))
                    {
                        if (Videos.Any(o => o.EntryName.Equals(nodeName, StringComparison.CurrentCultureIgnoreCase)))
                            mapController.Favorite.Description = Videos.First(o => o.EntryName.Equals(nodeName, StringComparison.CurrentCultureIgnoreCase)).LocalizedDisplayName;
                    }
                    VideoPlaceHolder.Controls.Add(mapController);
                    break;
                case TopLevelCategories.Information:
                    addedInfo.Add(nodeName);
                    if (string.IsNullOrWhiteSpace(mapController.Favorite.Description))
                    {
                        if (Infos.Any(o => o.EntryName.Equals(nodeName, StringComparison.CurrentCultureIgnoreCase)))
                            mapController.Favorite.Description = Infos.First(o => o.EntryName.Equals(nodeName, StringComparison.CurrentCultureIgnoreCase)).LocalizedDisplayName;
                    }
                    InfoPlaceHolder.Controls.Add(mapController);
                    break;
            }
        }

        // Fetched once and shared by all the "rest" loops below. Recommend is only assigned when a
        // matching most-used entry exists; otherwise it keeps the control's own default.
        var mostUsed = new HBFavorites().FindMostUsed(30, null);

        //Show Rest
        foreach (var map in allMaps.Where(o => !addedMaps.Contains(o.EntryName)))
        {
            var mapController = (Panels_Computer_Dashboard_DashboardConfigItem)LoadControl("DashboardConfigItem.ascx");
            mapController.Favorite = new HBFavorites.Favorite
            {
                NodeName = map.EntryName,
                Type = TopLevelCategories.Building,
                IsAdded = false,
                Description = map.LocalizedDisplayName
            };
            // Building usage is recorded under a page of the form "map=" plus the entry name. For
            // example, the map "Floor1" matches the page "map=floor1", because the comparison
            // ignores case.
            if (mostUsed.Any(o => o.Type == TopLevelCategories.Building && o.Page.Equals("map=" + map.EntryName, StringComparison.CurrentCultureIgnoreCase)))
            {
                // An item is recommended only with more than ten recorded accesses. Eleven dates
                // gives true and exactly ten gives false.
                mapController.Recommend = mostUsed.First(o => o.Type == TopLevelCategories.Building && o.Page.Equals("map=" + map.EntryName, StringComparison.CurrentCultureIgnoreCase)).DatesAccessed.Count > 10;
            }
            BuildingSectionPlaceHolder.Controls.Add(mapController);
        }

        //Do Assistants
        foreach (Assistants assistent in Enum.GetValues(typeof(Assistants)))
        {
            // Unlike the other categories, assistants are skipped with a case-insensitive
            // comparison against the added names.
            if (!addedAssistants.Any(o => o.Equals(assistent.ToString("G"), StringComparison.CurrentCultureIgnoreCase)))
            {
                var mapController = (Panels_Computer_Dashboard_DashboardConfigItem)LoadControl("DashboardConfigItem.ascx");
                // For assistants, panels, audio, video and info, the most-used Page value is
                // compared directly with the name, without the "map=" prefix used for buildings.
                if (mostUsed.Any(o => o.Type == TopLevelCategories.Assistent && o.Page.Equals(assistent.ToString("G"), StringComparison.CurrentCultureIgnoreCase)))
                {
                    mapController.Recommend = mostUsed.First(o => o.Type == TopLevelCategories.Assistent && o.Page.Equals(assistent.ToString("G"), StringComparison.CurrentCultureIgnoreCase)).DatesAccessed.Count > 10;
                }
                mapController.Favorite = new HBFavorites.Favorite
                {
                    NodeName = assistent.ToString("G"),
                    Type = TopLevelCategories.Assistent,
                    IsAdded = false,
                    Description = Visi2Helper.GetAssistNameLocalized(assistent.ToString("G")).Replace("|", "")
                };
                AssistantsPlaceHolder.Controls.Add(mapController);
            }
        }


        //Do Panels
        foreach (var panel in Panels.Where(o => !addedPanels.Contains(o.EntryName)))
        {
            var panelController = (Panels_Computer_Dashboard_DashboardConfigItem)LoadControl("DashboardConfigItem.ascx");
            if (mostUsed.Any(o => o.Type == TopLevelCategories.Panel && o.Page.Equals(panel.EntryName, StringComparison.CurrentCultureIgnoreCase)))
            {
                panelController.Recommend = mostUsed.First(o => o.Type == TopLevelCategories.Panel && o.Page.Equals(panel.EntryName, StringComparison.CurrentCultureIgnoreCase)).DatesAccessed.Count > 10;
            }
            panelController.Favorite = new HBFavorites.Favorite
            {
                NodeName = panel.EntryName,
                Type = TopLevelCategories.Panel,
                IsAdded = false,
                Description = panel.LocalizedDisplayName
            };
            PanelsPlaceHolder.Controls.Add(panelController);
        }

        //Do Audio Panels
        foreach (var tube in Tubes.Where(o => !addedAudio.Contains(o.EntryName)))
        {
            var panelController = (Panels_Computer_Dashboard_DashboardConfigItem)LoadControl("DashboardConfigItem.ascx");
            if (mostUsed.Any(o => o.Type == TopLevelCategories.Audio && o.Page.Equals(tube.EntryName, StringComparison.CurrentCultureIgnoreCase)))
            {
                panelController.Recommend = mostUsed.First(o => o.Type == TopLevelCategories.Audio && o.Page.Equals(tube.EntryName, StringComparison.CurrentCultureIgnoreCase)).DatesAccessed.Count > 10;
            }
            panelController.Favorite = new HBFavorites.Favorite
            {
                NodeName = tube.EntryName,
                Type = TopLevelCategories.Audio,
                IsAdded = false,
                Description = tube.LocalizedDisplayName
            };
            AudioPlaceHolder.Controls.Add(panelController);
        }

        //Do Video Panels
        foreach (var video in Videos.Where(o => !addedVideo.Contains(o.EntryName)))
        {
            var panelController = (Panels_Computer_Dashboard_DashboardConfigItem)LoadControl("DashboardConfigItem.ascx");
            if (mostUsed.Any(o => o.Type == TopLevelCategories.Video && o.Page.Equals(video.EntryName, StringComparison.CurrentCultureIgnoreCase)))
            {
                panelController.Recommend = mostUsed.First(o => o.Type == TopLevelCategories.Video && o.Page.Equals(video.EntryName, StringComparison.CurrentCultureIgnoreCase)).DatesAccessed.Count > 10;
            }
            panelController.Favorite = new HBFavorites.Favorite
            {
                NodeName = video.EntryName,
                Type = TopLevelCategories.Video,
                IsAdded = false,
                Description = video.LocalizedDisplayName
            };
            VideoPlaceHolder.Controls.Add(panelController);
        }


        //Do Info Panels
        foreach (var info in Infos.Where(o => !addedInfo.Contains(o.EntryName)))
        {
            var panelController = (Panels_Computer_Dashboard_DashboardConfigItem)LoadControl("DashboardConfigItem.ascx");
            if (mostUsed.Any(o => o.Type == TopLevelCategories.Information && o.Page.Equals(info.EntryName, StringComparison.CurrentCultureIgnoreCase)))
            {
                panelController.Recommend = mostUsed.First(o => o.Type == TopLevelCategories.Information && o.Page.Equals(info.EntryName, StringComparison.CurrentCultureIgnoreCase)).DatesAccessed.Count > 10;
            }
            panelController.Favorite = new HBFavorites.Favorite
            {
                NodeName = info.EntryName,
                Type = TopLevelCategories.Information,
                IsAdded = false,
                Description = info.LocalizedDisplayName
            };
            InfoPlaceHolder.Controls.Add(panelController);
        }

        // Hides a category's section once both the favorites pass and the remaining-entries pass
        // have added nothing to its placeholder. The building and assistant sections are never
        // hidden here.
        if (VideoPlaceHolder.Controls.Count == 0)
        {
            videoPanel.Visible = false;
        }
        if (InfoPlaceHolder.Controls.Count == 0)
        {
            infoPanel.Visible = false;
        }
        if (AudioPlaceHolder.Controls.Count == 0)
        {
            audioPanel.Visible = false;
        }
        if (PanelsPlaceHolder.Controls.Count == 0)
        {
            panelPanel.Visible = false;
        }
    }
    #endregion

    #region Button Events


    /// <summary>
    /// Switches the current iframe to the top-level dashboard configuration page, passing this
    /// page's address so that page can return here.
    /// </summary>
    protected void ConfigDashboardBtn_OnClick(object sender, EventArgs e)
    {
        var url = "../Dashboard/DashboardTopConfig.aspx";
        // RawUrl is URL-encoded so that its own query string travels as the single BackAds value
        // instead of merging into the new URL's parameters.
        url = url + "?BackAds=" + Visi2Helper.UrlEncode(Request.RawUrl);
        // Registers a startup script under the key "showConfigPage", wrapped in script tags. It
        // calls top.setUrlOfCurrentIframe with the URL placed inside a single-quoted JavaScript
        // string.
        ScriptManager.RegisterStartupScript(Page, GetType(), "showConfigPage", "top.setUrlOfCurrentIframe('" + url + "');", true);
    }
    #endregion


}
