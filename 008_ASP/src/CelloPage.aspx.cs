/*
 * On first load, copies the Map request parameter into a hidden field and builds the back button's
 * client script from it, so the button returns to the map page for the same map. Postbacks skip
 * this step.
 */
using System;
using System.Web;
using System.Web.SessionState;
using System.Web.UI.WebControls;
using WebSocketSharp;

/// <summary>
/// Cello assistant page.
/// </summary>
public partial class Panels_Computer_Assistants_InsertElement_CelloPage : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    #region Controls

    protected HiddenField HiddenFieldMap;
    protected ASP.usercontrols_bootstrapbutton_ascx ButtonBack;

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
    #endregion

    #region Page events

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            HiddenFieldMap.Value = this.Request.Params["Map"];

            // A missing or empty Map gives no query string; otherwise the value is escaped, e.g.
            // Map "Floor 1" becomes "?Map=Floor%201".
            var queryString = HiddenFieldMap.Value.IsNullOrEmpty() ? string.Empty : string.Format("?Map={0}", Uri.EscapeDataString(HiddenFieldMap.Value));
            // location.replace overwrites the current history entry, so the browser's Back button
            // does not lead back to this page.
            ButtonBack.ClientClick = string.Format("window.location.replace('{0}{1}');", this.Page.ResolveUrl("~/panels/Computer/map/ShowMap.aspx"), queryString);
        }
    }
    #endregion
}
