/*
 * Fills a popup control for creating a dashboard widget from three caller-set properties: Node,
 * NameIfNoNode and Type. Setup is the only step that does work, so those properties need to be
 * assigned before it is called. It first takes the display text and entry name from the node, or
 * from NameIfNoNode when no node is set. Then it chooses the icon's CSS class from the widget
 * type. Page_Load does nothing, so nothing is filled in unless the host calls Setup.
 */
using System;
using HouseBaseData;
using System.Web;
using System.Web.Configuration;
using System.Web.Script.Serialization;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Xml.Serialization;
using System.Xml.XPath;
using System.Xml.Xsl;
using System.Xml.Schema;
using Microsoft.VisualBasic;
using System.Security.Policy;
using System.Collections.Concurrent;

public partial class Panels_Computer_Dashboard_DashboardWidgetPopupCreate : System.Web.UI.UserControl
{
    #region "Page / Control Methods"

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Sets the display name, the icon and the button
    /// </summary>
    public void Setup()
    {
        // The node's localized display name and entry name take precedence over NameIfNoNode,
        // which also serves as the entry name when there is no node.
        if (Node != null)
        {
            DisplayNameLabel.Text = Node.LocalizedDisplayName;
            DisplayNameTextBox.Attributes["placeholder"] = Node.LocalizedDisplayName;
            Create.SetAttribute("entryName", Node.EntryName);
        }
        else
        {
            DisplayNameLabel.Text = NameIfNoNode;
            DisplayNameTextBox.Attributes["placeholder"] = NameIfNoNode;
            Create.SetAttribute("entryName", NameIfNoNode);
        }
        // Type must not be null, because ToLower would throw. Lowercasing makes the match
        // case-insensitive, so "Shutter" selects "tmi-shutter-2". A type with no matching case
        // leaves IconDiv's class unchanged.
        switch (Type.ToLower())
        {
            // The resource string replaces the label and placeholder set above, so this case
            // depends on running after the if/else, while the entryName attribute stays as set
            // there.
            case "attendsim":
                IconDiv.Attributes["class"] = "tmi-house-in font-35";
                DisplayNameTextBox.Attributes["placeholder"] = Resources.Resource.ASSISTANT_ATTEND_SIM_SHORT;
                DisplayNameLabel.Text = Resources.Resource.ASSISTANT_ATTEND_SIM_SHORT;
                break;
            case "meteo":
                IconDiv.Attributes["class"] = "tmi-hot font-35";
                break;
            case "scene":
                IconDiv.Attributes["class"] = "tmi-scene font-35";
                break;
            case "relais":
                IconDiv.Attributes["class"] = "tmi-lightblup font-35";
                break;
            case "shutter":
                IconDiv.Attributes["class"] = "tmi-shutter-2 font-35";
                break;
            case "director":
                IconDiv.Attributes["class"] = "tmi-heating font-35";
                break;
            case "dimmer":
                IconDiv.Attributes["class"] = "tmi-lightbulp-half font-35";
                break;
            case "memo":
                IconDiv.Attributes["class"] = "tmi-paperclip font-35";
                break;
            case "audio":
                IconDiv.Attributes["class"] = "tmi-music font-35";
                break;
            case "alarm":
                IconDiv.Attributes["class"] = "tmi-alert font-35";
                break;
        }
    }

    #endregion

    #region "Public Properties"

    /// <summary>
    /// The node
    /// </summary>
    public HBNode Node { get; set; }

    /// <summary>
    /// The name used if no node is set
    /// </summary>
    public string NameIfNoNode { get; set; }

    /// <summary>
    /// The type
    /// </summary>
    public string Type { get; set; }

    /// <summary>
    /// Return the current profile
    /// </summary>
    protected new System.Web.Profile.DefaultProfile Profile
    {
        // The direct cast throws if the context profile is not a DefaultProfile.
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    /// <summary>
    /// Gets the application instance.
    /// </summary>
    /// <value>
    /// The application instance.
    /// </value>
    protected ASP.global_asax ApplicationInstance
    {
        // The direct cast throws unless the running application instance is the global.asax class.
        get { return ((ASP.global_asax)Context.ApplicationInstance); }
    }

    #endregion
}
