/*
 * Card control whose button navigates to the Hue page, carrying the map and position as query
 * values.
 */
using HouseBaseData.Interface;
using System;
using System.Collections.Generic;
using WebSocketSharp;

public partial class Panels_Computer_Assistants_InsertElement_HueCard : System.Web.UI.UserControl
{
    #region ASP Objects
    protected System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected global::ASP.global_asax ApplicationInstance { get { return (global::ASP.global_asax)Context.ApplicationInstance; } }
    #endregion

    #region Properties
    public string Map { get; set; }
    public string PosX { get; set; }
    public string PosY { get; set; }
    #endregion

    #region Events
    protected void Page_Load(object sender, EventArgs e)
    {
        // Only non-empty values are added. Map is URL-encoded, while PosX and PosY are inserted as
        // they are. For example, Map "A B" and PosX 10 with no PosY give ?Map=A+B&PosX=10.
        var queryStrings = new List<string>();

        if (!Map.IsNullOrEmpty())
        {
            queryStrings.Add(string.Format("Map={0}", System.Web.HttpUtility.UrlEncode(Map)));
        }
        if (!PosX.IsNullOrEmpty())
        {
            queryStrings.Add(string.Format("PosX={0}", PosX));
        }
        if (!PosY.IsNullOrEmpty())
        {
            queryStrings.Add(string.Format("PosY={0}", PosY));
        }

        var queryString = string.Empty;
        if (queryStrings.Count > 0)
        {
            queryString = string.Join("&", queryStrings);
        }
        if (!string.IsNullOrEmpty(queryString))
        {
            queryString = "?" + queryString;
        }

        // The whole URL is JavaScript-string-encoded so that quotes inside it cannot end the
        // script's string literal.
        ButtonRunPage.ClientClick = string.Format("window.location.replace('{0}');", System.Web.HttpUtility.JavaScriptStringEncode(Page.ResolveUrl("~/panels/Computer/Assistants/InsertElement/HuePage.aspx") + queryString));
    }
    #endregion
}
