/*
 * Builds one dashboard tile when the page loads. First it adds responsive hidden-* classes based
 * on the item's visibility level, and it wires or hides the delete button depending on the user's
 * dashboard edit right. Then, by widget type, it loads the matching child user control, looks up
 * the object named by the item's NodeName and hands that object to the child. If the lookup finds
 * nothing, the tile is hidden with an inline style and the method returns early, so the shared
 * tail that encodes the label and tags the delete button is skipped. Otherwise the label falls
 * back to the object's own name when the item has no description.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls.AlarmZones;
using static HouseBaseData.Controls.HBDashboard;
using HouseBaseData.Enum;
using HouseBaseData.Sensors;

public partial class Panels_Computer_Dashboard_DashboardWidget : System.Web.UI.UserControl
{
    /// <summary>
    /// Type of the Widget, determines which skin should be loaded and which data should be presented
    /// </summary>
    public WidgetType Type { get; set; }

    /// <summary>
    /// The dashboard item this widget presents
    /// </summary>
    public DashboardItem Widget { get; set; }

    /// <summary>
    /// Widget is read on the first line without a null check, so both Widget and Type must be
    /// assigned before this control reaches its Load stage.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        // The hidden-* classes are cumulative. A level of 1 hides the tile on xs only, 2 on xs and
        // sm, 3 and 4 both hide it up to md, and 5 hides it on all four sizes. Any other value,
        // including 0, adds nothing. Each class string starts with a space so that classes already
        // set in the markup are kept.
        switch (Widget.ShowVisibility)
        {
            case 1:
                widgetPanel.Attributes["class"] += " hidden-xs";
                break;
            case 2:
                widgetPanel.Attributes["class"] += " hidden-xs hidden-sm";
                break;
            case 3:
            case 4:
                widgetPanel.Attributes["class"] += " hidden-xs hidden-sm hidden-md";
                break;
            case 5:
                widgetPanel.Attributes["class"] += " hidden-xs hidden-sm hidden-md hidden-lg";
                break;
            default:
                break;
        }


        // Users without the edit right never get the click script; the button is simply not
        // rendered.
        if (SecurityHelper.HasRight(TopLevelCategories.Dashboard, UserRightCategory.Edit))
        {
            // Clicking passes the button, the confirmation text, removeWidget and the button
            // wrapped by jQuery to a client-side confirm helper. The removal itself is left to
            // script, which reads the type and entryName attributes set at the end of this method.
            DeleteBtn.Attributes["onclick"] = "altavioConfirmClientCallback(this, '" + Resources.Resource.DASHBOARD_CONFIRM_DELETE_WIDGET + "', false, removeWidget, $(this));";
        }
        else
        {
            DeleteBtn.Visible = false;
        }
        // Receives the looked-up object's own icon class in each case that supports one. It starts
        // empty and is only consulted inside the case that filled it.
        string smartIcon = "";
        // Every case follows the same order: hide HasRightPanel, set a default icon, load the
        // child control, look up the object, bail out if it is missing, then set the icon
        // override, label and object before adding the child to the placeholder. An unlisted type
        // adds no child but still runs the tail below.
        switch (Type)
        {
            case WidgetType.Meteo:                
                {
                    HasRightPanel.Visible = false;
                    typeIcon.Attributes["class"] = "tmi-hot";
                    // The cast must match the class behind the named .ascx; a mismatch fails at
                    // runtime with an invalid cast.
                    Panels_Computer_Dashboard_WidgetMeteo widgetMeteo = (Panels_Computer_Dashboard_WidgetMeteo)this.LoadControl("WidgetMeteo.ascx");
                    HBMeteo hbMeteo = HBMeteo.FindByEntryName(Widget.NodeName);
                    if (hbMeteo == null || !hbMeteo.Exists())
                    {
                        // The panel is hidden by style rather than by Visible, so it still
                        // renders. The return also leaves the label unencoded and the delete
                        // button without type or entryName.
                        widgetPanel.Attributes["style"] = "display:none";
                        return;
                    }
                    smartIcon = hbMeteo.SmartIconType;
                    // Only icons with the "tmi-" prefix replace the default. For example,
                    // "tmi-sun" would replace "tmi-hot", while an empty value or "fa-sun" leaves
                    // "tmi-hot" in place.
                    if (!string.IsNullOrWhiteSpace(smartIcon) && smartIcon.StartsWith("tmi-"))
                    {
                        typeIcon.Attributes["class"] = smartIcon;
                    }
                    widgetMeteo.Meteo = hbMeteo;
                    // A description that is empty or only whitespace counts as missing, so the
                    // object's localized display name is shown instead.
                    WidgetLabel.Text = string.IsNullOrWhiteSpace(Widget.Description) ? hbMeteo.LocalizedDisplayName : Widget.Description;
                    PlaceHolderWidget.Controls.Add(widgetMeteo);
                }
                break;
            case WidgetType.Scene:
                {
                    HasRightPanel.Visible = false;
                    typeIcon.Attributes["class"] = "tmi-scene";
                    Panels_Computer_Dashboard_WidgetScene widgetScene = (Panels_Computer_Dashboard_WidgetScene)this.LoadControl("WidgetScene.ascx");
                    // Scenes have no icon override here, so a found scene always shows
                    // "tmi-scene".
                    HouseBaseData.Controls.HBScene hbScene = HouseBaseData.Controls.HBScene.FindByName(Widget.NodeName);
                    if (hbScene == null || !hbScene.Exists())
                    {
                        widgetPanel.Attributes["style"] = "display:none";
                        return;
                    }
                    WidgetLabel.Text = string.IsNullOrWhiteSpace(Widget.Description) ? hbScene.LocalizedDisplayName : Widget.Description;
                    widgetScene.Scene = hbScene;
                    PlaceHolderWidget.Controls.Add(widgetScene);
                }
                break;
            case WidgetType.AttendSim:
                {
                    HasRightPanel.Visible = false;
                    typeIcon.Attributes["class"] = "tmi-house";
                    // This type has no object lookup, so the tile is always shown. The fallback
                    // label is a resource string with every "|" removed; for example, "Attend|Sim"
                    // becomes "AttendSim".
                    WidgetLabel.Text = string.IsNullOrWhiteSpace(Widget.Description) ? Resources.Resource.ASSISTANT_ATTEND_SIM_SHORT.Replace("|", "") : Widget.Description;
                    Panels_Computer_Dashboard_WidgetAttendSim widgetAttend = (Panels_Computer_Dashboard_WidgetAttendSim)this.LoadControl("WidgetAttendSim.ascx");
                    PlaceHolderWidget.Controls.Add(widgetAttend);
                }
                break;
            case WidgetType.Relais:
                {
                    HasRightPanel.Visible = false;
                    typeIcon.Attributes["class"] = "tmi-lightblup";
                    Panels_Computer_Dashboard_WidgetRelais widgetRelay = (Panels_Computer_Dashboard_WidgetRelais)this.LoadControl("WidgetRelais.ascx");
                    // Relays, shutters, directors and dimmers are all resolved by name with
                    // FindByName and share the same existence check and icon override.
                    HBRelais hbRelais = HBRelais.FindByName(Widget.NodeName);
                    if (hbRelais == null || !hbRelais.Exists())
                    {
                        widgetPanel.Attributes["style"] = "display:none";
                        return;
                    }
                    smartIcon = hbRelais.SmartIconType;
                    if (!string.IsNullOrWhiteSpace(smartIcon) && smartIcon.StartsWith("tmi-"))
                    {
                        typeIcon.Attributes["class"] = smartIcon;
                    }
                    WidgetLabel.Text = string.IsNullOrWhiteSpace(Widget.Description) ? hbRelais.LocalizedDisplayName : Widget.Description;
                    widgetRelay.RelaisNode = hbRelais;
                    PlaceHolderWidget.Controls.Add(widgetRelay);
                }
                break;
            case WidgetType.Shutter:
                {
                    HasRightPanel.Visible = false;
                    typeIcon.Attributes["class"] = "tmi-shutter-2";
                    Panels_Computer_Dashboard_WidgetShutter widgetShutter = (Panels_Computer_Dashboard_WidgetShutter)this.LoadControl("WidgetShutter.ascx");
                    HBShutter hbShutter = HBShutter.FindByName(Widget.NodeName);
                    if (hbShutter == null || !hbShutter.Exists())
                    {
                        widgetPanel.Attributes["style"] = "display:none";
                        return;
                    }
                    smartIcon = hbShutter.SmartIconType;
                    if (!string.IsNullOrWhiteSpace(smartIcon) && smartIcon.StartsWith("tmi-"))
                    {
                        typeIcon.Attributes["class"] = smartIcon;
                    }
                    // Here the object is handed to the child before the label is set. The order
                    // does not matter, since neither step reads the other.
                    widgetShutter.Shutter = hbShutter;
                    WidgetLabel.Text = string.IsNullOrWhiteSpace(Widget.Description) ? hbShutter.LocalizedDisplayName : Widget.Description;
                    PlaceHolderWidget.Controls.Add(widgetShutter);
                }
                break;
            case WidgetType.Director:
                {
                    HasRightPanel.Visible = false;
                    typeIcon.Attributes["class"] = "tmi-heating";
                    Panels_Computer_Dashboard_WidgetDirector widgetHeating = (Panels_Computer_Dashboard_WidgetDirector)this.LoadControl("WidgetDirector.ascx");
                    HBDirector hbDirector = HBDirector.FindByName(Widget.NodeName);
                    if (hbDirector == null || !hbDirector.Exists())
                    {
                        widgetPanel.Attributes["style"] = "display:none";
                        return;
                    }
                    smartIcon = hbDirector.SmartIconType;
                    if (!string.IsNullOrWhiteSpace(smartIcon) && smartIcon.StartsWith("tmi-"))
                    {
                        typeIcon.Attributes["class"] = smartIcon;
                    }
                    WidgetLabel.Text = string.IsNullOrWhiteSpace(Widget.Description) ? hbDirector.LocalizedDisplayName : Widget.Description;
                    widgetHeating.Director = hbDirector;
                    PlaceHolderWidget.Controls.Add(widgetHeating);
                }
                break;
            case WidgetType.Dimmer:
                {
                    HasRightPanel.Visible = false;
                    typeIcon.Attributes["class"] = "tmi-lightbulp-half";
                    Panels_Computer_Dashboard_WidgetDimmer widgetDimmer = (Panels_Computer_Dashboard_WidgetDimmer)this.LoadControl("WidgetDimmer.ascx");
                    HBDimmer hbdimmer = HBDimmer.FindByName(Widget.NodeName);
                    if (hbdimmer == null || !hbdimmer.Exists())
                    {
                        widgetPanel.Attributes["style"] = "display:none";
                        return;
                    }
                    smartIcon = hbdimmer.SmartIconType;
                    if (!string.IsNullOrWhiteSpace(smartIcon) && smartIcon.StartsWith("tmi-"))
                    {
                        typeIcon.Attributes["class"] = smartIcon;
                    }
                    WidgetLabel.Text = string.IsNullOrWhiteSpace(Widget.Description) ? hbdimmer.LocalizedDisplayName : Widget.Description;
                    widgetDimmer.Dimmer = hbdimmer;
                    PlaceHolderWidget.Controls.Add(widgetDimmer);
                }
                break;
            case WidgetType.Memo:
                {
                    HasRightPanel.Visible = false;
                    typeIcon.Attributes["class"] = "tmi-paperclip";
                    Panels_Computer_Dashboard_WidgetMemo widgetMemo = (Panels_Computer_Dashboard_WidgetMemo)this.LoadControl("WidgetMemo.ascx");
                    // Memo lookup returns a memory entry that is only null-checked, with no Exists
                    // call. Its fallback label is the plain Name rather than a localized display
                    // name, and the default paperclip icon is never overridden.
                    HouseBaseData.Controls.HBMemo.Memory memory = HouseBaseData.Controls.HBMemo.FindMemoryByName(Widget.NodeName);
                    if (memory == null)
                    {
                        widgetPanel.Attributes["style"] = "display:none";
                        return;
                    }
                    WidgetLabel.Text = string.IsNullOrWhiteSpace(Widget.Description) ? memory.Name : Widget.Description;
                    widgetMemo.Memo = memory;
                    PlaceHolderWidget.Controls.Add(widgetMemo);
                }
                break;
            case WidgetType.Audio:
                {
                    HasRightPanel.Visible = false;
                    typeIcon.Attributes["class"] = "tmi-music";                    
                    Panels_Computer_Dashboard_WidgetAudio widgetAudio = (Panels_Computer_Dashboard_WidgetAudio)this.LoadControl("WidgetAudio.ascx");
                    // Audio resolves its object with Get instead of a FindBy method, but then
                    // applies the same existence check and icon rule as the other device types.
                    HBMediaTube mediaTube = HBMediaTube.Get(Widget.NodeName);
                    if (mediaTube == null || !mediaTube.Exists()) 
                    {
                        widgetPanel.Attributes["style"] = "display:none";
                        return;
                    }
                    smartIcon = mediaTube.SmartIconType;
                    if (!string.IsNullOrWhiteSpace(smartIcon) && smartIcon.StartsWith("tmi-"))
                    {
                        typeIcon.Attributes["class"] = smartIcon;
                    }
                    WidgetLabel.Text = string.IsNullOrWhiteSpace(Widget.Description) ? mediaTube.LocalizedDisplayName : Widget.Description;
                    widgetAudio.Tube = mediaTube;
                    PlaceHolderWidget.Controls.Add(widgetAudio);
                }
                break;
            case WidgetType.Alarm:
                {
                    HasRightPanel.Visible = false;
                    typeIcon.Attributes["class"] = "tmi-alert";
                    Panels_Computer_Dashboard_WidgetAlarm widgetAlarm = (Panels_Computer_Dashboard_WidgetAlarm)this.LoadControl("WidgetAlarm.ascx");
                    // All zones are loaded and matched on EntryName, ignoring case under the
                    // current culture, so "Garage" finds a zone named "GARAGE". Any followed by
                    // First scans the list twice. If several zones share a name, the first one in
                    // list order wins.
                    List<HBAlarmZone> alarmZones = HBAlarmZone.FindAll(false);
                    HBAlarmZone alarmZone = null;
                    if (alarmZones.Any(o => o.EntryName.Equals(Widget.NodeName, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        alarmZone = alarmZones.First(o => o.EntryName.Equals(Widget.NodeName, StringComparison.CurrentCultureIgnoreCase));
                    }
                    if (alarmZone == null || !alarmZone.Exists())
                    {
                        widgetPanel.Attributes["style"] = "display:none";
                        return;
                    }
                    WidgetLabel.Text = string.IsNullOrWhiteSpace(Widget.Description) ? alarmZone.LocalizedDisplayName : Widget.Description;
                    widgetAlarm.AlarmZone = alarmZone;
                    PlaceHolderWidget.Controls.Add(widgetAlarm);
                }
                break;
            default:
                break;
        }
        // The label is read back after the switch, so each case sets plain text and encoding
        // happens exactly once here. The tooltip keeps the unencoded text, while the visible label
        // shows the HTML-encoded form; "A&B" is displayed via "A&amp;B".
        string labelText = WidgetLabel.Text;
        WidgetLabel.ToolTip = labelText;
        WidgetLabel.Text = Server.HtmlEncode(labelText);
        // The "G" format yields the enum member name, lowercased; WidgetType.Meteo becomes
        // "meteo". These attributes are set even when the delete button is hidden, but not when a
        // lookup failed and returned early.
        DeleteBtn.Attributes["type"] = Type.ToString("G").ToLower();
        DeleteBtn.Attributes["entryName"] = Widget.NodeName;
    }
}
