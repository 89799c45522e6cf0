/*
 * Renders a page for choosing the security level of the current panel and handles its buttons.
 * Page_Load builds the shared Helper, whose Panel identifies the panel that every handler reads
 * and writes, so the handlers rely on it having run first. Page_Load also configures ten level
 * buttons and removes or fades the other buttons according to the user's rights. A level click is
 * refused by a client script, opens a password prompt, or stores the new level and refreshes the
 * page.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

using InterfacesAndClasses;

using ASP;

using Xn8tka54yXposmQVnP;

public partial class Panels_Computer_Assistants_Security_SetSecurity : Visi2PageBase
	{

	#region Members

	/// <summary>
	/// Rebuilt from the request on each load, so handlers see the panel of the current request.
	/// </summary>
	private Visi2Helper Helper;

	#endregion

	#region Event Handling

	protected void Page_Load(object sender, EventArgs e)
		{
		Helper = new Visi2Helper(Request);

		// Runs on postbacks too, so the pressed state always matches the level stored for the
		// panel.
		SetButton(ButtonSecLevel0, 0);
		SetButton(ButtonSecLevel1, 1);
		SetButton(ButtonSecLevel2, 2);
		SetButton(ButtonSecLevel3, 3);
		SetButton(ButtonSecLevel4, 4);
		SetButton(ButtonSecLevel5, 5);
		SetButton(ButtonSecLevel6, 6);
		SetButton(ButtonSecLevel7, 7);
		SetButton(ButtonSecLevel8, 8);
		SetButton(ButtonSecLevel9, 9);

		// Without any of the three rights the whole block is changed through one attribute instead
		// of having its buttons removed one by one.
		if (!SecurityHelper.HasRight(DlsTsVHJcAhkSReuZB.UcFubnnxXH(9642)) &&
		    !SecurityHelper.HasRight(DlsTsVHJcAhkSReuZB.UcFubnnxXH(9694)) &&
		    !SecurityHelper.HasRight(DlsTsVHJcAhkSReuZB.UcFubnnxXH(9758)))
			DivConfig.Attributes[DlsTsVHJcAhkSReuZB.UcFubnnxXH(9834)] = DlsTsVHJcAhkSReuZB.UcFubnnxXH(9848);
		else
			{
			// Removing the control from its parent's collection means it is not rendered at all.
			if (!SecurityHelper.HasRight(DlsTsVHJcAhkSReuZB.UcFubnnxXH(9876)))
				ButtonConfigUserLevels.Parent.Controls.Remove(ButtonConfigUserLevels);

			if (!SecurityHelper.HasRight(DlsTsVHJcAhkSReuZB.UcFubnnxXH(9928)) &&
			    !SecurityHelper.HasRight(DlsTsVHJcAhkSReuZB.UcFubnnxXH(9980)))
				ButtonPasswords.Parent.Controls.Remove(ButtonPasswords);
			}

		// The lock button stays clickable when faded; its handler reports the missing password.
		if (!SecurityHelper.HasVisiLockPassword())
			{
			ButtonLockScreen.Color = DlsTsVHJcAhkSReuZB.UcFubnnxXH(10044);
			ButtonLockScreen.SymbolOpaque = 10;
			ButtonLockScreen.Opaque = DlsTsVHJcAhkSReuZB.UcFubnnxXH(10060);
			ButtonLockScreen.Tooltip += DlsTsVHJcAhkSReuZB.UcFubnnxXH(10068);
			}
		}

	#endregion

	#region Helper Methods

	private void SetButton(UserControls_Button Button, int Level)
		{
		int CurrentLevel = SecurityHelper.GetSecurityLevel(Helper.Panel);

		Button.Tooltip = DlsTsVHJcAhkSReuZB.UcFubnnxXH(10120) + Level + DlsTsVHJcAhkSReuZB.UcFubnnxXH(10158) +
		                 SecurityHelper.GetSecurityLevelDescription(Level);
		// Only the button whose number equals the stored level is pressed; none is pressed if the
		// stored level is outside 0–9.
		Button.Pressed = CurrentLevel == Level;

		if (!SecurityHelper.IsUserLevelAllowed(Helper.Panel, Level))
			{
			Button.Color = DlsTsVHJcAhkSReuZB.UcFubnnxXH(10166);
			Button.SymbolOpaque = 10;
			Button.Opaque = DlsTsVHJcAhkSReuZB.UcFubnnxXH(10182);
			Button.Tooltip += DlsTsVHJcAhkSReuZB.UcFubnnxXH(10190);
			// Returning here keeps disallowed levels from getting the password note.
			return;
			}

		if (SecurityHelper.HasPassword(Level))
			Button.Tooltip += DlsTsVHJcAhkSReuZB.UcFubnnxXH(10226);
		}

	#endregion

	#region Button Handlers

	protected void ButtonSecLevelClicked(object sender, EventArgs e)
		{
		string ID = ((Control) sender).ClientID;
		// Takes the one character after the marker in ClientID. An ID ending in the marker plus
		// "3" gives 3, and int.Parse throws on a non-digit.
		int Level = int.Parse(ID.Substring(ID.IndexOf(DlsTsVHJcAhkSReuZB.UcFubnnxXH(10270)) +
				         DlsTsVHJcAhkSReuZB.UcFubnnxXH(10302).Length, 1));


		// User level has not been granted

		if (!SecurityHelper.IsUserLevelAllowed(Helper.Panel, Level))
			{
			// The check is repeated on the server because a click can arrive for a faded button.
			ScriptManager.RegisterStartupScript(Page, Page.GetType(), DlsTsVHJcAhkSReuZB.UcFubnnxXH(10334), DlsTsVHJcAhkSReuZB.UcFubnnxXH(10362), true);
			return;
			}

		// Level is not yet set and requires a password - ask for it

		if (Level != SecurityHelper.GetSecurityLevel(Helper.Panel) && SecurityHelper.HasPassword(Level))
			{
			HouseBaseAccess PasswordHba = SecurityHelper.GetSecurityLevelHba(Level);
			bool Dark = PasswordHba.ReadBooleanText(DlsTsVHJcAhkSReuZB.UcFubnnxXH(10576), DlsTsVHJcAhkSReuZB.UcFubnnxXH(10614));

			// The boolean read from the level's store picks the popup size: true gives 200×390 and
			// false gives 350×180.
			int Width = (Dark ? 200 : 350);
			int Height = (Dark ? 390 : 180);

			string URL = DlsTsVHJcAhkSReuZB.UcFubnnxXH(10628) + Level;
			string Script = DlsTsVHJcAhkSReuZB.UcFubnnxXH(10688) + URL + DlsTsVHJcAhkSReuZB.UcFubnnxXH(10714) + Width + DlsTsVHJcAhkSReuZB.UcFubnnxXH(10724) + Height + DlsTsVHJcAhkSReuZB.UcFubnnxXH(10732);
			ScriptManager.RegisterStartupScript(Page, Page.GetType(), DlsTsVHJcAhkSReuZB.UcFubnnxXH(10740), Script, true);

			// The level is not stored on this path; only the prompt script is registered.
			return;
			}


		// Finally set new security level

		SecurityHelper.SetSecurityLevel(Helper.Panel, Level);

		// Refresh view

		Visi2Helper.RefreshPage(this, true, true, true);
		}


	protected void ButtonLockScreenClicked(object sender, EventArgs e)
		{
		if (!SecurityHelper.HasVisiLockPassword())
			{
			ScriptManager.RegisterStartupScript(Page, Page.GetType(), DlsTsVHJcAhkSReuZB.UcFubnnxXH(10760), DlsTsVHJcAhkSReuZB.UcFubnnxXH(10800), true);
			return;
			}

		SecurityHelper.IsVisiLocked = true;
		// Differs from the level change only in the three flags passed, all false here.
		Visi2Helper.RefreshPage(this, false, false, false);
		}



	protected void ButtonConfigUserLevelsClicked(object sender, EventArgs e)
		{
		// The right is checked again because the handler runs for any postback that names this
		// button.
		if (!SecurityHelper.HasRight(DlsTsVHJcAhkSReuZB.UcFubnnxXH(10992)))
			return;							// should not happen since button would not be shown

		string URL = Page.ResolveUrl(DlsTsVHJcAhkSReuZB.UcFubnnxXH(11044)) + DlsTsVHJcAhkSReuZB.UcFubnnxXH(11050);
		ScriptManager.RegisterStartupScript(this, GetType(), DlsTsVHJcAhkSReuZB.UcFubnnxXH(11168), DlsTsVHJcAhkSReuZB.UcFubnnxXH(11192) + URL + DlsTsVHJcAhkSReuZB.UcFubnnxXH(11290), true);
		}

	/// <summary>
	/// Either right is enough, which matches the condition Page_Load uses to keep this button.
	/// </summary>
	protected void ButtonPasswordsClicked(object sender, EventArgs e)
		{
		if (!SecurityHelper.HasRight(DlsTsVHJcAhkSReuZB.UcFubnnxXH(11322)) &&
		    !SecurityHelper.HasRight(DlsTsVHJcAhkSReuZB.UcFubnnxXH(11398)))
			return; // should not happen since button would not be shown

		// We have to do this via redirect since we want to get passwords to change - but we want to return afterwards...
		Response.Redirect(DlsTsVHJcAhkSReuZB.UcFubnnxXH(11462) + Visi2Helper.UrlEncode(Request.Url.ToString()));
		}

	#endregion

}
