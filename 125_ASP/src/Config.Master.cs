/*
 * Master page for configuration screens that passes settings from content pages to the ConfigTabs
 * control and forwards its save event. Content pages set DoNotRedirectAfterSave and
 * DontShowMessageOnSave before Page_Load. Page_Load copies those values into ConfigTabs,
 * subscribes to its SaveClicked, and, when the selectedTab query value is an integer, registers a
 * script that selects that tab. Back, Save and SetBackAds pass straight through to ConfigTabs.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.Profile;
using System.Xml.XPath;
using System.Web.Caching;
using System.Data.SqlClient;
using System.Security.Cryptography;

public class MasterPages_Config : System.Web.UI.MasterPage 
{
	/// <summary>
	/// Backing field of DoNotRedirectAfterSave. It is public, so it can also be set directly;
	/// either way it takes effect only if set before Page_Load.
	/// </summary>
	public bool _doNotRedirectAfterSave;

	protected void Page_Load(object sender, EventArgs e)
	{
		// Called on every load, postbacks included, with the current page and session.
		Visi2Helper.SetLastAccessed (Page , Session);
		 ConfigTabs.DoNotRedirectAfterSave = _doNotRedirectAfterSave;
		 // The handler is added on each request, but each request gets new master and ConfigTabs
		 // instances, so handlers do not pile up.
		 ConfigTabs.SaveClicked+=new EventHandler(ConfigTabs_SaveClicked);
		 ConfigTabs.DontShowMessageOnSave = DontShowMessageOnSave;
       if (!string.IsNullOrEmpty(Request.QueryString["selectedTab"]))
		{
			int selectedTab;
			// Only a parsed integer reaches the script text. For example, selectedTab=2 registers
			// selectTabWhenLoaded(2); and selectedTab=abc registers nothing. The script runs once
			// the page has loaded in the browser.
			if (int.TryParse(Request.QueryString["selectedTab"], out selectedTab))
				ScriptManager.RegisterStartupScript(this,this.GetType(), "test", "selectTabWhenLoaded("+selectedTab+ ");", true);
		}
	}
	
	public void Back()
	{
		// Passes a null sender and null args, so ConfigTabs.Back must not depend on them.
		ConfigTabs.Back(null, null);
	}
	
	public void Save()
	{
		ConfigTabs.Save(null, null);
	}
	
	public string SetBackAds
	{
		set
		{
			ConfigTabs.SetBackAds =  value;
		}
	}
	
	/// <summary>
	/// Clears the session's MapElements entry before outside handlers run, then re-raises the event
	/// with the original sender and args; nothing is raised when no handler is subscribed.
	/// </summary>
	private void ConfigTabs_SaveClicked(object sender, EventArgs e)
	{
		Session["MapElements"] = null;
		if(SaveClicked !=  null)
			SaveClicked(sender, e);
	}

	
	public ContentPlaceHolder GetContentPlaceHolder()
	{
		return ContentPlaceHolder;
	}
	
	/// <summary>
	/// Copied into ConfigTabs in Page_Load, so a content page must set it before then.
	/// </summary>
	public bool DontShowMessageOnSave {get;set;}
	
	public bool DoNotRedirectAfterSave
	{
		get
		{
			return _doNotRedirectAfterSave;
		}
		set
		{
			_doNotRedirectAfterSave = value;
		}
	}
	
	public event EventHandler SaveClicked;
	
    protected global::System.Web.UI.WebControls.ContentPlaceHolder head;
    
    protected global::System.Web.UI.WebControls.ContentPlaceHolder title;
    
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    
    protected global::System.Web.UI.WebControls.ContentPlaceHolder ContentPlaceHolder;
    
    protected global::ASP.usercontrols_config_configtabscontrol_ascx ConfigTabs;
    
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
    
    /// <summary>
    /// Profile 屬性。
    /// </summary>
    protected new DefaultProfile Profile {
        get {
            return ((DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// ApplicationInstance 屬性。
    /// </summary>
    protected global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
}
