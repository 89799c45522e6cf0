/*
 * Card control that points its button at the Cello page and passes the map along.
 */
using System;
using WebSocketSharp;

public partial class Panels_Computer_Assistants_InsertElement_CelloCard : System.Web.UI.UserControl
{
    #region Properties
    public string Map { get; set; }
    protected System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }
    #endregion

    #region Events
    protected void Page_Load(object sender, EventArgs e)
    {
        // Map is appended without encoding. With Map Floor1 the click replaces the location with
        // the resolved CelloPage.aspx path plus ?Map=Floor1; with no Map, no query is added.
        var queryString = Map.IsNullOrEmpty() ? string.Empty : string.Format("?Map={0}", Map);
        ButtonRunPage.ClientClick = string.Format("window.location.replace('{0}{1}');", Page.ResolveUrl("~/panels/Computer/Assistants/InsertElement/CelloPage.aspx"), queryString);
    }
    #endregion
}
