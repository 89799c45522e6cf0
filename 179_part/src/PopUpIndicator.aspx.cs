/*
 * Lets a user switch a stored "SetValue" entry between 0 and 1, or open its configuration page.
 * Every load checks the "path" query value, builds a HouseBaseAccess on the house base path plus
 * that value, and marks the preset button that matches the stored value. The referrer is read only
 * on the first request. Preset clicks write the value, then register a script that closes the
 * popup.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using ASP;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_SetIndicator_PopUpIndicator : Visi2PageBase
{
	protected new DefaultProfile Profile { get { return base.Context.Profile as DefaultProfile; } }
	protected new global_asax ApplicationInstance { get { return (global_asax)this.Context.ApplicationInstance; } }


	private HouseBaseAccess houseBaseAccess;

	protected void Page_Load(object sender, EventArgs e)
	{
		string relativePath = HttpUtility.UrlDecode(Request.QueryString["path"]);
		// The check runs before the path is appended to the base path.
		if (!IsRelativeWithinBase(relativePath))
			throw new HttpException(400, "Invalid path.");

		this.houseBaseAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath +
			relativePath);

		if (!this.IsPostBack)
		{
			Referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
		}

		this.UpdatePreset();
		
		//Ha nincs jogunk a konfigurációs paneleket megnézni akkor elrejtjük a gombot
		if ( !SecurityHelper.HasRight("ActorSettings_Edit") )
			this.ButtonCfg.Visible = false;
	}

	private static bool IsRelativeWithinBase(string relativePath)
	{
		// A missing or empty path leaves the base path unchanged.
		if (string.IsNullOrEmpty(relativePath))
			return true;
		if (relativePath.IndexOf(':') >= 0 || relativePath.IndexOf('\0') >= 0)
			return false;
		foreach (string segment in relativePath.Split('/', '\\'))
		{
			// Both separators split, so "a\ ..\b" yields " .." and is rejected after trimming.
			if (segment.Trim() == "..")
				return false;
		}
		return true;
	}

	private void UpdatePreset()
	{
		// A missing value reads as 0, so preset 0 shows pressed; any other value leaves both
		// buttons unpressed.
		ButtonPreset0.Pressed = this.houseBaseAccess.ReadIntegerText("SetValue", 0) == 0;
		ButtonPreset1.Pressed = this.houseBaseAccess.ReadIntegerText("SetValue", 0) == 1;
	}

	protected void ButtonPreset0Clicked(object sender, EventArgs e)
	{
		this.houseBaseAccess.WriteText("SetValue", "0");
		this.ClosePopUp();
	}

	protected void ButtonPreset1Clicked(object sender, EventArgs e)
	{
		this.houseBaseAccess.WriteText("SetValue", "1");
		this.ClosePopUp();
	}

	protected void ButtonCfgClicked(object sender, EventArgs e)
	{
		string url = PopUpInfo.Get(PopUpType.ConfigIndicator).ConfigPage;
		// Both values are encoded so they cannot end the query string early.
		url += "?entryname=" + Visi2Helper.UrlEncode(this.houseBaseAccess.EntryName);
		url += "&BackAds=" + Visi2Helper.UrlEncode(Referer);

        ClientScript.RegisterStartupScript(this.GetType(), string.Empty,
            "top.setUrlOfCurrentIframe('" + url + "');", true);
	}

	private void ClosePopUp()
	{
		this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty,
			ScriptHelper.GetScriptCloseMapPopUp());
	}
}
