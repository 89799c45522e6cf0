/*
 * Sets the next button's client-side click so that it opens CreateQuamevexDevice.aspx with the
 * card's map, position and return URL. The generated card class derived from this one assigns
 * ButtonRunPage while it builds the control tree, and that happens before this Page_Load runs.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Collections.Generic;
using WebsocketClientLib.DataModel;

public partial class Panels_Computer_Assistants_InsertElement_TalriLinCard : System.Web.UI.UserControl
{
	#region Projektcode

	/// <summary>
	/// Hides the inherited Profile and casts Context.Profile to DefaultProfile. A profile of
	/// another type makes the getter throw InvalidCastException.
	/// </summary>
	protected new System.Web.Profile.DefaultProfile Profile
	{
		get
		{
			return (System.Web.Profile.DefaultProfile)this.Context.Profile;
		}
	}

	/// <summary>
	/// Same pattern for the application instance, which is cast to the global_asax type.
	/// </summary>
	protected new ASP.global_asax ApplicationInstance
	{
		get
		{
			return (ASP.global_asax)this.Context.ApplicationInstance;
		}
	}
	#endregion Projektcode

    public String Map { get; set; }

    public String PosX { get; set; }

    public String PosY { get; set; }

    /// <summary>
    /// Builds the link to CreateQuamevexDevice.aspx. Map, X and Y are included only when the
    /// IsNullOrTrimEmpty check fails, each URL-encoded, and BackAds holds the current request URL.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        var querylist = new List<String>();
        if (!Map.IsNullOrTrimEmpty())
        {
            querylist.Add(string.Format("Map={0}", HttpUtility.UrlEncode(Map)));
        }
        if (!PosX.IsNullOrTrimEmpty())
        {
            querylist.Add(string.Format("X={0}", HttpUtility.UrlEncode(PosX)));
        }
        if (!PosY.IsNullOrTrimEmpty())
        {
            querylist.Add(string.Format("Y={0}", HttpUtility.UrlEncode(PosY)));
        }
        querylist.Add(string.Format("BackAds=" + Visi2Helper.UrlEncode(Request.Url.ToString())));
        string query = "?" + string.Join("&", querylist);
        // Both the resolved path and the query pass through JavaScriptStringEncode, so quotes or
        // backslashes in them cannot end the single-quoted script string early.
        ButtonRunPage.ClientClick = String.Format("window.location.replace('{0}{1}');", HttpUtility.JavaScriptStringEncode(Page.ResolveUrl("~/Panels/Computer/Assistants/InsertElement/CreateQuamevexDevice.aspx")), HttpUtility.JavaScriptStringEncode(query));
    }
}
