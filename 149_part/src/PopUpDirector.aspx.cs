/*
 * Reads a set-point's settings and value from the house-base entry folder named by the Entry query
 * string, clamps them, and renders a popup whose step buttons carry the limits and step sizes as
 * JavaScript arguments. Page_Load builds houseBaseAccess on every request, including postbacks, so
 * the click handlers that run after it can use it. OK writes the edited value back and closes the
 * popup, while the config and presets buttons move the parent frame to other pages, passing the
 * entry name and the saved Referer.
 */
using System;
using System.Globalization;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_SetDirector_PopUpDirector : Visi2PageBase
{
	HouseBaseAccess houseBaseAccess;

	protected void Page_Load(object sender, EventArgs e)
	{
		
		string entryPath = Visi2Helper.HouseBasePath + HttpUtility.UrlDecode(Request.QueryString["Entry"]);
		// Rejects the request with status 400 before any file is read when the decoded path
		// resolves outside the house base.
		if (!IsInsideHouseBase(Visi2Helper.HouseBasePath, entryPath))
		{
			throw new HttpException(400, "Invalid entry.");
		}
		houseBaseAccess = new HouseBaseAccess(entryPath);
		if (!IsPostBack)
		{
			// Captured only on the first load, because a postback's referrer would be this page
			// itself.
			Referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
			HtmlContainerControl htmlContainerControl = (HtmlContainerControl)Master.FindControl("mainControler");
			htmlContainerControl.Attributes["class"] = "popUp";

			float step = houseBaseAccess.ReadFloatText(CstDb.FileNames.STEP, 0.1f);
			float bigstep = houseBaseAccess.ReadFloatText(CstDb.FileNames.BIGSTEP, 1f);
			string unit = houseBaseAccess.ReadText(CstDb.FileNames.UNIT, "°C");
			float minValue = houseBaseAccess.ReadFloatText(CstDb.FileNames.MIN_VALUE, 0f);
			float maxValue = houseBaseAccess.ReadFloatText(CstDb.FileNames.MAX_VALUE, 999.0f);
			float minLimit = houseBaseAccess.ReadFloatText(CstDb.FileNames.MIN_LIMIT, 0f);
			float maxLimit = houseBaseAccess.ReadFloatText(CstDb.FileNames.MAX_LIMIT, 999.0f);
			float value = houseBaseAccess.ReadFloatText(CstDb.FileNames.VALUE, 0f);

			// Limits are forced into the value range, then the value into the limits; e.g. range
			// 5..30 with limits 2..40 and value 50 gives limits 5..30 and value 30.
			if (minLimit < minValue || minLimit > maxValue)
			{
				minLimit = minValue;
			}
			if (maxLimit > maxValue || maxLimit < minLimit)
			{
				maxLimit = maxValue;
			}
			if (value < minLimit)
			{
				value = minLimit;
			}
			if (value > maxLimit)
			{
				value = maxLimit;
			}

			// Uses current-culture formatting, unlike the invariant texts below, which go into
			// script calls where a decimal comma would split arguments.
			ActualValue.Value = value + string.Empty;
			string minText = minLimit.ToString(CultureInfo.InvariantCulture);
			string maxText = maxLimit.ToString(CultureInfo.InvariantCulture);
			string stepText = step.ToString(CultureInfo.InvariantCulture);
			string bigstepText = bigstep.ToString(CultureInfo.InvariantCulture);
			// The single-arrow buttons move by step and the double-arrow buttons by bigstep, both
			// bounded by the clamped limits.
			ButtonUp.OnClientClick = "inc_Value(" + minText + ", " + maxText + ", " + stepText + ");";
			ButtonUp2.OnClientClick = "inc_Value(" + minText + ", " + maxText + ", " + bigstepText + ");";
			ButtonDown.OnClientClick = "dec_Value(" + minText + ", " + maxText + ", " + stepText + ");";
			ButtonDown2.OnClientClick = "dec_Value(" + minText + ", " + maxText + ", " + bigstepText + ");";
			LabelUnit.Text = unit;
			ContentPreset.InnerText = houseBaseAccess.ReadText(CstDb.FileNames.PRESETS, string.Empty);	
		}

		ButtonUp.Text = Visi2Helper.UrlEncode("▲");
		ButtonUp2.Text = Visi2Helper.UrlEncode("▲▲");
		ButtonDown.Text = Visi2Helper.UrlEncode("▼");
		ButtonDown2.Text = Visi2Helper.UrlEncode("▼▼");
		// On postbacks the hidden field holds the value edited in the browser, so the label shows
		// that value.
		LabelValue.Text = ActualValue.Value;
		if (!SecurityHelper.HasRight("SETDIRECTOR_CFG_BUTTON_ACCESS", null))
		{
			ButtonCfg.Visible = false;
		}
		if (!SecurityHelper.HasRight("SETDIRECTOR_PRESETS_BUTTON_ACCESS", null))
		{
			ButtonPresets.Visible = false;
		}
	}

	protected void ButtonOkClicked(object sender, EventArgs e)
	{
		// Stores the hidden field's text as posted, without clamping it again here.
		houseBaseAccess.WriteText(CstDb.FileNames.VALUE, ActualValue.Value);
		CloseFrame();
	}

	protected void ButtonCfgClicked(object sender, EventArgs e)
	{
		string popupPath = PopUpInfo.Get(PopUpType.SetDirector).ConfigPage;
		popupPath = popupPath + "?Entry=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);
		popupPath = popupPath + "&PageBack=" + Visi2Helper.UrlEncode(Referer);
		// location.replace swaps the page without adding a browser history entry.
		ClientScript.RegisterStartupScript(GetType(), string.Empty, "window.parent.frames.location.replace('" + popupPath + "');", true);
	}

	protected void ButtonPresetsClicked(object sender, EventArgs e)
	{
		string popupPath = "PopUp.aspx?Content=SetDirectorPresets.aspx";
		popupPath = popupPath + "&Entry=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);
		popupPath = popupPath + "&PageBack=" + Visi2Helper.UrlEncode(Referer);
		ClientScript.RegisterStartupScript(GetType(), string.Empty, "window.parent.frames.location.replace('" + popupPath + "');", true);
	}

	private static bool IsInsideHouseBase(string basePath, string path)
	{
		// An empty base falls back to the current directory, given a trailing separator so that
		// only paths inside it match.
		string baseFull = string.IsNullOrEmpty(basePath)
			? Path.GetFullPath(".").TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar
			: Path.GetFullPath(basePath);
		// The separator is appended so an entry that resolves to the base folder itself still
		// passes the case-insensitive prefix test.
		string full = Path.GetFullPath(string.IsNullOrEmpty(path) ? "." : path);
		if (!full.EndsWith(Path.DirectorySeparatorChar.ToString()))
		{
			full = full + Path.DirectorySeparatorChar;
		}
		return full.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase);
	}

	void CloseFrame()
	{
		ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScriptCloseMapPopUp());
	}
}
