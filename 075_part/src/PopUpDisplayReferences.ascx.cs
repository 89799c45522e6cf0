/*
 * Builds a modal pop-up that lists the places where a node is referenced, with one navigation
 * button for each entry of ItemsToDisplay. Setting PopUpVisible to true shows the pop-up and its
 * content blocker, and calls GenerateContent. GenerateContent sorts each item into a kind: a
 * configurable device type, a panel object, a scene, a time switch or anything else. It writes a
 * group header when the item's group differs from the last one recorded, and appends the button to
 * PlaceHolderLinks. Click targets come from CreateLinkBasedOnType, with CurrentNode's own page
 * appended as the back address, so ItemsToDisplay and CurrentNode must be set before the pop-up is
 * shown.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using HouseBaseData;
using HouseBaseData.Enum;
using Resources;

public partial class Panels_Computer_PopUps_PopUpDisplayReferences : UserControl
{
    /// <summary>
    /// GenerateContent appends to PlaceHolderLinks without clearing it, and only the discard
    /// handler clears it. Setting this to true twice in one request therefore lists each item
    /// twice.
    /// </summary>
    public bool PopUpVisible
    {
        get { return PopUpSimple.Visible; }
        set
        {
            ContentBlocker.Visible = value;
            PopUpSimple.Visible = value;
            if (value)
            {
                GenerateContent();
            }
        }
    }

    /// <summary>
    /// Each key is the referencing node; GenerateContent may climb up to two parents from it to
    /// find a type. Each value is the text shown after the node's name on its button, or alone for
    /// scenes and unmatched items.
    /// </summary>
    public List<KeyValuePair<HBNode, string>> ItemsToDisplay { get; set; }

    /// <summary>
    /// The node whose references are listed. When set, its configuration page is appended to each
    /// link as backads, so the target page can return here; when null, links carry no back address.
    /// </summary>
    public HBNode CurrentNode { get; set; }

    public string CurrentBackAddress { get; set; }

    private void GenerateContent()
    {
        if (ItemsToDisplay != null && ItemsToDisplay.Count > 0)
        {
            // Holds the name of the group whose header was written last. An item whose group
            // equals it gets no new header, so only consecutive items share a header, and a group
            // split by other items gets its header again.
            var lastFound = "";
            // Suppresses the medium spacer before the first header only.
            var firstItem = true;
            foreach (var foundItem in ItemsToDisplay)
            {
                // Each item gets a fresh button. Every branch below fills in its text and icon,
                // and the button is added to PlaceHolderLinks at the end of the iteration.
                var uc = (UserControls_BootstrapButton) LoadControl("~/UserControls/BootstrapButton.ascx");

                var groupHeader = "";
                // True when the item belongs to the same group as the previous header; this skips
                // the header block below.
                var renderHeader = false;
                // Set only for items under an "objects" folder. Their text and click are filled in
                // after the header is written.
                var isPanelReference = false;

                var elementToRender = foundItem.Key;
                var houseBaseType = foundItem.Key.HouseBaseType;
                // An invalid type is replaced by the parent's, then by the grandparent's, so an
                // item nested up to two levels inside a device resolves to that device.
                // elementToRender follows the same node for the link.
                if (houseBaseType == HouseBaseType.Ungültig)
                {
                    elementToRender = foundItem.Key.ParentNode;
                    houseBaseType = foundItem.Key.ParentNode.HouseBaseType;
                }
                if (houseBaseType == HouseBaseType.Ungültig)
                {
                    elementToRender = foundItem.Key.ParentNode.ParentNode;
                    houseBaseType = foundItem.Key.ParentNode.ParentNode.HouseBaseType;
                }
                // Items that resolved to a real type get a link to that type's configuration page
                // (Unknown: a folder named after no type, such as a time switch's, is none).
                // The button text still uses the original item's name, while the link uses the
                // resolved ancestor.
                if (houseBaseType != default(HouseBaseType) && houseBaseType != HouseBaseType.Ungültig && houseBaseType != HouseBaseType.Unknown)
                {
                    // The enum member name serves as the group header and is compared without
                    // regard to case.
                    var GoogleTypeName = houseBaseType.ToString("G");
                    if (!GoogleTypeName.Equals(lastFound, StringComparison.CurrentCultureIgnoreCase))
                    {
                        groupHeader = GoogleTypeName;
                        lastFound = GoogleTypeName;
                    }
                    else
                    {
                        renderHeader = true;
                    }

                    uc.Text = foundItem.Key.LocalizedDisplayName + ": " + foundItem.Value;
                    // Every branch uses the same offsets, placing the icon at 5 and the text at
                    // 30.
                    uc.IconX = "5";
                    uc.TextX = "30";
                    uc.ClientClick = CreateRedirectBasedOnType(houseBaseType, elementToRender.EntryName);

                    // Only the first name of each pair in CreateLinkBasedOnType has an icon case.
                    // ColorDimmer, Shutter and the other second names take the default icon,
                    // though their link still resolves.
                    switch (houseBaseType)
                    {
                        case HouseBaseType.Relais:
                            uc.Icon = "tmi-power";
                            break;
                        case HouseBaseType.Dimmer:
                            uc.Icon = "lightbulp-full";
                            break;
                        case HouseBaseType.Storen:
                            uc.Icon = "tmi-shutter-4";
                            break;
                        case HouseBaseType.Lüftung:
                            uc.Icon = "tmi-whiteware-dish-washer";
                            break;
                        case HouseBaseType.Wetterstation:
                            uc.Icon = "tmi-chart-1";
                            break;
                        case HouseBaseType.Direktor:
                            uc.Icon = "tmi-cool";
                            break;
                        case HouseBaseType.Sensor:
                            uc.Icon = " tmi-detector";
                            break;
                        case HouseBaseType.Alarm:
                            uc.Icon = "tmi-bell";
                            break;
                        case HouseBaseType.Videokamera:
                            uc.Icon = "tmi-camera-video";
                            break;
                        case HouseBaseType.Türstation:
                            uc.Icon = "tmi-fingerprint";
                            break;
                        case HouseBaseType.Display:
                            uc.Icon = "tmi-screen";
                            break;
                        case HouseBaseType.Taster:
                            uc.Icon = "tmi-cello";
                            break;
                        case HouseBaseType.Szene:
                            uc.Icon = "tmi-scene";
                            // Scene buttons show only the value, without the node's name.
                            uc.Text = foundItem.Value;
                            break;
                        case HouseBaseType.Meldungen:
                            uc.Icon = "tmi-remote";
                            break;
                        case HouseBaseType.Schalter:
                            uc.Icon = "tmi-remote";
                            break;
                        case HouseBaseType.Geräte_Control:
                            uc.Icon = "tmi-threedots";
                            break;
                        case HouseBaseType.Audiozone:
                            uc.Icon = "tmi-volume-plus";
                            break;
                        case HouseBaseType.Player:
                            uc.Icon = "tmi-sound";
                            break;
                        case HouseBaseType.MediaMixer:
                            uc.Icon = "tmi-shuffle-1";
                            break;
                        case HouseBaseType.Einstellungen_Parameter:
                            uc.Icon = "tmi-settings-parameter";
                            break;
                        // These types get no icon. They have no case in CreateLinkBasedOnType
                        // either, so their link points at the Assistants folder only.
                        case HouseBaseType.Wertebroadcast:
                        case HouseBaseType.Zeitschalter:
                        case HouseBaseType.Szenen_Programm:
                        case HouseBaseType.Logik:
                            uc.Icon = "";
                            break;
                        default:
                            uc.Icon = "tmi-altavio";
                            break;
                    }
                }
                else if (foundItem.Key.ParentNode.EntryName.Equals("objects", StringComparison.CurrentCultureIgnoreCase))
                {
                    isPanelReference = true;
                    var panelLocalizedDisplayName = foundItem.Key.ParentNode.ParentNode.LocalizedDisplayName.Replace("<br>", " ");
                    // Compared with case, unlike the type groups.
                    if (!panelLocalizedDisplayName.Equals(lastFound))
                    {
                        groupHeader = "Panel (" + panelLocalizedDisplayName + ")";
                        lastFound = panelLocalizedDisplayName;
                    }
                    else
                    {
                        renderHeader = true;
                    }
                }
                else if (foundItem.Key.ParentNode.EntryName.Equals("Scenes", StringComparison.CurrentCultureIgnoreCase))
                {
                    var scenesLocalizedDisplayName = foundItem.Key.LocalizedDisplayName;
                    if (!scenesLocalizedDisplayName.Equals(lastFound))
                    {
                        groupHeader = "Scene (" + scenesLocalizedDisplayName + ")";
                        lastFound = scenesLocalizedDisplayName;
                    }
                    else
                    {
                        renderHeader = true;
                    }
                    uc.Text = foundItem.Value;
                    uc.Icon = "tmi-scene";
                    uc.IconX = "5";
                    uc.TextX = "30";
                    uc.ClientClick = CreateRedirectBasedOnType(HouseBaseType.Szene, foundItem.Key.EntryName);
                }
                else if (foundItem.Key.HouseBasePath.IndexOf("Controls", StringComparison.CurrentCultureIgnoreCase) >= 0 && foundItem.Key.HouseBasePath.IndexOf("TimeSwitch", StringComparison.CurrentCultureIgnoreCase) >= 0)
                {
                    uc.Text = foundItem.Key.LocalizedDisplayName.Replace("<br>", " ") + ": " + foundItem.Value;
                    uc.Icon = "tmi-clock";
                    uc.IconX = "5";
                    uc.TextX = "30"; 
                    groupHeader = "Timeswitch";
                    // All time switches share one fixed header, written once per consecutive run.
                    if (groupHeader.Equals(lastFound)) { renderHeader = true; }
                    lastFound = groupHeader;
                    var clickc = "window.location.href='";
                    var click = "/Visi2/Panels/Computer/Assistants/Timeswitch/ConfigTimeSwitch.aspx?TimeSwitch=" +
                        Visi2Helper.UrlEncode(foundItem.Key.HouseBasePath);
                    if (CurrentNode != null)
                    {
                        click = click + "&backads=" + CreateLinkBasedOnType(CurrentNode.HouseBaseType, CurrentNode.EntryName);
                    }
                    // The URL is escaped for a JavaScript string because it sits inside the single
                    // quotes of the click handler.
                    uc.ClientClick = clickc + HttpUtility.JavaScriptStringEncode(click) + "'";
                }
                else
                {
                    // Unmatched items are grouped by their relative path and get no click target,
                    // a question icon and a transparent color.
                    groupHeader = foundItem.Key.HouseBasePathRelative;
                    if (groupHeader.Equals(lastFound))
                    {
                        renderHeader = true;
                    }
                    uc.Text = foundItem.Value;
                    uc.Icon = "tmi-question";
                    uc.IconX = "5";
                    uc.TextX = "30";
                    uc.Color = "transparent";


                }

                // The header block is a medium spacer between groups (not before the first), the
                // HTML-encoded header, then a small spacer.
                if (!renderHeader)
                {
                    if (!firstItem)
                    {
                        PlaceHolderLinks.Controls.Add(new LiteralControl("<div class=\"clearMediumSpace\" style=\"width:100%;height:10px;\"></div>"));
                    }
                    PlaceHolderLinks.Controls.Add(new LiteralControl("<span>" + HttpUtility.HtmlEncode(groupHeader) + "</span>"));
                    PlaceHolderLinks.Controls.Add(new LiteralControl("<div class=\"clearSmallSpace\" style=\"width:100%;height:10px\"></div>"));
                    //mark as rendered
                    firstItem = false;
                }


                // Panel buttons are filled in here rather than in their branch. The panel's entry
                // name goes into the URL without encoding.
                if (isPanelReference)
                {
                    var panelClick = "window.location.href='";
                    var panelUrl = "/Visi2/Panels/Computer/Panel/ShowPanel.aspx?Panel=" +
                                     foundItem.Key.ParentNode.ParentNode.EntryName;
                    if (CurrentNode != null)
                    {
                        panelUrl = panelUrl + "&backads=" + CreateLinkBasedOnType(CurrentNode.HouseBaseType, CurrentNode.EntryName);
                    }
                    var panelClickFinal = panelClick + HttpUtility.JavaScriptStringEncode(panelUrl) + "'";

                    uc.Icon = "tmi-images";
                    uc.IconX = "5";
                    // A "Text" entry on the node, with its double quotes removed, takes precedence
                    // over the display name as the label.
                    uc.TextX = "30"; var label = (foundItem.Key.ExistsText("Text") ? foundItem.Key.ReadText("Text", "", false).Replace("\"", "") : foundItem.Key.LocalizedDisplayName);
                    uc.Text = label + " : " + foundItem.Value;
                    // Replacing "<br>" on the whole text removes it from both the label and the
                    // value.
                    uc.Text = uc.Text.Replace("<br>", " ");
                    uc.ClientClick = panelClickFinal;

                }


                PlaceHolderLinks.Controls.Add(uc);

                // A small spacer follows every button.
                PlaceHolderLinks.Controls.Add(new LiteralControl("<div class=\"clearSmallSpace\" style=\"width:100%;height:10px\"></div>"));
            }
        }
        else
        {
            // If the list is empty or null, a "none found" message is shown. The loading
            // animation is hidden below, as for a filled list.
            PlaceHolderLinks.Controls.Add(new LiteralControl("<div class=\"clearMediumSpace\" style=\"width:100%;height:10px;\"></div>"));
            // The resource text is inserted as it is, without HTML encoding.
            PlaceHolderLinks.Controls.Add(new LiteralControl("<span>" + Resource.CONFIG_REFERENCES_NONE_FOUND + "</span>"));
        }
        // Runs for both filled and empty lists, ending any loading animation started by
        // DisplayLoading.
        HideLoading();
    }

    /// <summary>
    /// Wraps CreateLinkBasedOnType's URL in a window.location.href assignment for a button's client
    /// click. Example: Relais with entry "R1" and no CurrentNode gives
    /// window.location.href='/Visi2/Panels/Computer/Assistants/SetRelais/ConfigRelais.aspx?entryname=R1'.
    /// </summary>
    public string CreateRedirectBasedOnType(HouseBaseType type, string entryName)
    {
        var clickc = "window.location.href='";
        var url = CreateLinkBasedOnType(type, entryName);
        if (CurrentNode != null)
        {
            url = url + "&backads=" + CreateLinkBasedOnType(CurrentNode.HouseBaseType, CurrentNode.EntryName);
        }
        return clickc + HttpUtility.JavaScriptStringEncode(url) + "'";
    }

    /// <summary>
    /// Returns the configuration page URL for a type; a type a node's folder gives (Shutter) shares the case of its older
    /// name (Storen). Types without a case return only the
    /// Assistants folder, with the entry name dropped. entryName is appended without URL encoding.
    /// </summary>
    public string CreateLinkBasedOnType(HouseBaseType type, string entryName)
    {
        var subFolder = "/Visi2/Panels/Computer/Assistants/";
        var returnValue = subFolder;
        // Example: Dimmer with "D1" gives
        // /Visi2/Panels/Computer/Assistants/SetDimmer/ConfigDimmer.aspx?entryname=D1.
        switch (type)
        {
            case HouseBaseType.Relais:
                returnValue += "SetRelais/ConfigRelais.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Dimmer:
            case HouseBaseType.ColorDimmer:
            case HouseBaseType.TunableWhiteDimmer:
            case HouseBaseType.CctDimmer:
                returnValue += "SetDimmer/ConfigDimmer.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Storen:
            case HouseBaseType.Shutter:
                returnValue += "SetStoren/ConfigShutter.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Wetterstation:
            case HouseBaseType.Meteo:
                returnValue += "SetMeteo/ConfigMeteo.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Direktor:
            case HouseBaseType.Director:
                returnValue += "SetDirector/ConfigDirector.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Sensor:
            case HouseBaseType.Detector:
                returnValue += "SetDetector/ConfigDetector.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Alarm:
                returnValue += "SetAlarm/ConfigAlarm.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Videokamera:
            case HouseBaseType.Camera:
                returnValue += "VideoCamera/ConfigVideocamera.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Türstation:
            case HouseBaseType.Reader:
                returnValue += "SetReader/ConfigReader.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Display:
            case HouseBaseType.IaDisplay:
                returnValue += "IADisplays/ConfigIADisplay.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Taster:
            case HouseBaseType.Switch:
                returnValue += "SetTaster/Configtaster.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Meldungen:
            case HouseBaseType.Rcu:
                returnValue += "SetRcu/ConfigRcu.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Schalter:
            case HouseBaseType.RcuSender:
                returnValue += "SetRcuSender/ConfigRcuSender.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Geräte_Control:
            case HouseBaseType.Indicator:
            case HouseBaseType.ColorIndicator:
            case HouseBaseType.IconIndicator:
                returnValue += "SetIndicator/ConfigIndicator.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Player:
            case HouseBaseType.MediaTube:
                // The "../" steps out of Assistants into the sibling Media folder.
                returnValue += "../Media/Config/ConfigMediaTube.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.MediaMixer:
                returnValue += "../Media/Config/MediaMixers.aspx?entryname=" + entryName;
                break;
            case HouseBaseType.Einstellungen_Parameter:
            case HouseBaseType.DeviceControl:
                // Device controls and scenes use their own query keys, devicecontrol and Scene,
                // instead of entryname.
                returnValue += "DeviceControl/ConfigDeviceControl.aspx?devicecontrol=" + entryName;
                break;
            case HouseBaseType.Szene:
            case HouseBaseType.Scene:
                returnValue += "Scenes/ConfigScene.aspx?Scene=" + entryName;
                break;
        }

        return returnValue;
    }

    public string DiscardText
    {
        set { DiscardClicked.Text = value; }
    }

    public string Title
    {
        get { return PopUpTitle.Text; }
        set { PopUpTitle.Text = value; }
    }

    public string Description
    {
        get { return DescriptionLabel.Text; }
        set { DescriptionLabel.Text = value; }
    }

    public void DisplayLoading()
    {
        var loadingScript = @"$('.loading').fadeIn(200);";
        // Fades in every element with class "loading" through jQuery. The fixed key
        // "showAnimation" means repeated calls in one request register the script once.
        ScriptManager.RegisterStartupScript(Page, GetType(), "showAnimation", loadingScript, true);
    }

    public void HideLoading()
    {
        // stop() halts the animation already running before the fade-out begins.
        var loadingScript = @"$('.loading').stop();$('.loading').fadeOut(200);";
        ScriptManager.RegisterStartupScript(Page, GetType(), "hideAnimation", loadingScript, true);
    }

    protected void DiscardClicked_OnClick(object sender, EventArgs e)
    {
        // Links are removed before hiding. Hiding does not regenerate content, since
        // GenerateContent runs only when the pop-up is shown.
        PlaceHolderLinks.Controls.Clear();
        PopUpVisible = false;
    }
}
