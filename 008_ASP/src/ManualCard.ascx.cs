/*
 * Sets the next button's client-side click so that it opens CreateNewElement.aspx with the card's
 * map and position and the current request URL as BackAds.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_InsertElement_ManualCard : System.Web.UI.UserControl
{
	#region Projektcode

	protected new System.Web.Profile.DefaultProfile Profile
	{
		get
		{
			return (System.Web.Profile.DefaultProfile)this.Context.Profile;
		}
	}

	protected new ASP.global_asax ApplicationInstance
	{
		get
		{
			return (ASP.global_asax)this.Context.ApplicationInstance;
		}
	}
	#endregion Projektcode

    protected ASP.usercontrols_bootstrapbutton_ascx ButtonRunPage;

    protected System.Web.UI.HtmlControls.HtmlGenericControl CardManual;

    public String Map { get; set; }

    public String PosX { get; set; }

    public String PosY { get; set; }


    protected void Page_Load(object sender, EventArgs e)
    {
        var querylist = new List<String>();
        // Unlike the other cards, this check uses string.IsNullOrEmpty, so a whitespace-only value
        // is still sent. For example, Map "Floor 1", PosX "10" and a null PosY give
        // "?Map=Floor+1&X=10&BackAds=…".
        if(!string.IsNullOrEmpty(Map))
        {
            querylist.Add(string.Format("Map={0}", HttpUtility.UrlEncode(Map)));
        }
        if (!string.IsNullOrEmpty(PosX))
        {
            querylist.Add(string.Format("X={0}", HttpUtility.UrlEncode(PosX)));
        }
        if (!string.IsNullOrEmpty(PosY))
        {
            querylist.Add(string.Format("Y={0}", HttpUtility.UrlEncode(PosY)));
        }
        // BackAds is added unconditionally, so the joined query always has at least one parameter
        // after the "?".
        querylist.Add(string.Format("BackAds=" + Visi2Helper.UrlEncode(Request.Url.ToString())));
        string query = "?" + string.Join("&", querylist);
        // window.location.replace replaces the current history entry, so the browser's Back button
        // does not return to the page holding this card.
        ButtonRunPage.ClientClick = String.Format("window.location.replace('{0}{1}');", HttpUtility.JavaScriptStringEncode(Page.ResolveUrl("~/Panels/Computer/Map/CreateNewElement.aspx")), HttpUtility.JavaScriptStringEncode(query));
    }
}
