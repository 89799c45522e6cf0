/*
 * Builds the run button's client click script so it opens the TalriLin page, carrying over the
 * Map, PosX and PosY values the host sets on this control. The script is rebuilt on every load,
 * postbacks included, so the host must set the properties before Page_Load runs.
 */
using System;
using System.Collections.Generic;
using System.Web.UI;
using System.Web.UI.HtmlControls;

using WebSocketSharp;

/// <summary>
/// TalriLin adapter configuration and connection user control.
/// </summary>
public partial class Panels_Computer_Assistants_InsertElement_TalriLinCard : UserControl
{
    #region Controls

    protected ASP.usercontrols_bootstrapbutton_ascx ButtonRunPage;
    protected HtmlGenericControl CardTalriLin;

    #endregion

    #region Properties

    /// <summary>
    /// Performant access to Profile object.
    /// </summary>
    protected new System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return (System.Web.Profile.DefaultProfile)this.Context.Profile;
        }
    }

    /// <summary>
    /// Performant access to the application object.
    /// </summary>
    protected new ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)this.Context.ApplicationInstance;
        }
    }

    /// <summary>
    /// Null or empty values among Map, PosX and PosY are simply not forwarded.
    /// </summary>
    public string Map { get; set; }

    public string PosX { get; set; }

    public string PosY { get; set; }
    #endregion

    #region Event handler
    protected void Page_Load(object sender, EventArgs e)
    {
        // Parameters are collected in the order Map, PosX, PosY, skipping empty ones and escaping
        // the rest. For example, PosX "10" and PosY "20" alone give "?PosX=10&PosY=20".
        var properties = new List<string>();
        if (!Map.IsNullOrEmpty())
        {
            properties.Add(string.Format("Map={0}", Uri.EscapeDataString(Map)));
        }
        if (!PosX.IsNullOrEmpty())
        {
            properties.Add(string.Format("PosX={0}", Uri.EscapeDataString(PosX)));
        }
        if (!PosY.IsNullOrEmpty())
        {
            properties.Add(string.Format("PosY={0}", Uri.EscapeDataString(PosY)));
        }

        var querystring = string.Empty;
        if (properties.Count > 0)
        {
            querystring = string.Join("&", properties);
        }
        // Without any parameters the URL gets no "?" at all.
        if (!string.IsNullOrEmpty(querystring))
        {
            querystring = "?" + querystring;
        }

        // Using location.replace means Back in the browser skips this page.
        ButtonRunPage.ClientClick = string.Format("window.location.replace('{0}{1}');", this.Page.ResolveUrl("~/panels/Computer/Assistants/InsertElement/TalriLinPage.aspx"), querystring);
    }
    #endregion
}
