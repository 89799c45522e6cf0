/*
 * Sets the next button's client-side click so that it opens CelloPage.aspx, carrying the card's
 * map and position plus the current request URL as BackAds. Page_Load reads Map, PosX and PosY, so
 * a host must set them before the Load phase for them to reach the link.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Collections.Generic;

public partial class Panels_Computer_Assistants_InsertElement_CelloCard : System.Web.UI.UserControl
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

    public String Map { get; set; }

    public String PosX { get; set; }

    public String PosY { get; set; }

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
        // BackAds is always added, so the query is never just a bare "?" even when all three
        // properties are empty.
        querylist.Add(string.Format("BackAds=" + Visi2Helper.UrlEncode(Request.Url.ToString())));
        string query = "?" + string.Join("&", querylist);
        // JavaScriptStringEncode escapes quotes and backslashes, so the single-quoted script
        // string stays intact. window.location.replace swaps the current history entry, so Back
        // skips this page.
        ButtonRunPage.ClientClick = String.Format("window.location.replace('{0}{1}');", HttpUtility.JavaScriptStringEncode(Page.ResolveUrl("~/Panels/Computer/Assistants/InsertElement/CelloPage.aspx")), HttpUtility.JavaScriptStringEncode(query));
    }
}
