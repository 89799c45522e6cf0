/*
 * Shows a tabbed picker of script functions grouped by category and inserts the chosen one into a
 * parsed script tree kept in session. Page_Init picks a function list by panel language and styles
 * the menu; on the first request it also resets the views and queues a client-side postback.
 * Page_Load sorts and filters that list, then builds one button per function in each matching
 * category placeholder, encoding the list index in the button ID. Fun_OnClick reads that index
 * back, turns the function into a token through CreateFunctionFromXml, and adds it under the token
 * named by ReferenceTokenId. Session "ShowAdvanced" decides whether getters and harder functions
 * appear, and the show-all button sets it.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses2.ScriptRunner;
using InterfacesAndClasses2.ScriptRunner.XmlToFunctionMaper;
using VBScriptParser;
using VBScriptParser.ParserLogic;

public class UserControls_FunctionWizard_FunctionPicker : UserControl
{
	protected Menu Menu1;
	protected PlaceHolder PlaceHolderForDimmer;
	protected Panel Dimmers;
	protected View Dimmer;
	protected PlaceHolder PlaceHolderForRelais;
	protected Panel relaises;
	protected View Relais;
	protected PlaceHolder PlaceHolderForShutter;
	protected Panel Shutters;
	protected View Shutter;
	protected PlaceHolder PlaceHolderForTemp;
	protected Panel temps;
	protected View Temp;
	protected PlaceHolder PlaceHolderForWhiteware;
	protected Panel whitewares;
	protected View Whiteware;
	protected PlaceHolder PlaceHolderForOperation;
	protected Panel operations;
	protected View Operation;
	protected PlaceHolder PlaceHolderForAudio;
	protected Panel audios;
	protected View Audio;
	protected PlaceHolder PlaceHolderForVideo;
	protected Panel videos;
	protected View Video;
	protected PlaceHolder PlaceHolderForTime;
	protected Panel Times;
	protected View Time;
	protected PlaceHolder PlaceHolderForAlarm;
	protected Panel alarms;
	protected View Alarm;
	protected PlaceHolder PlaceHolderForCamera;
	protected Panel Cameras;
	protected View Camera;
	protected PlaceHolder PlaceHolderForAccess;
	protected Panel Accesses;
	protected View Access;
	protected PlaceHolder PlaceHolderForMessage;
	protected Panel messages;
	protected View Message;
	protected PlaceHolder PlaceHolderForLog;
	protected Panel logs;
	protected View Log;
	protected PlaceHolder PlaceHolderForSpecial;
	protected Panel specials;
	protected View Special;
	protected MultiView MultiView1;
	protected ASP.usercontrols_button_ascx Cancel;

	/// <summary>
	/// Rebuilt on every request in Page_Init and reordered in Page_Load. Button IDs hold indexes
	/// into the reordered list, so Fun_OnClick depends on the same order being produced again on
	/// the postback.
	/// </summary>
	List<FunctionElement> _listOfFuntions;
	/// <summary>
	/// Read from session only on postbacks; on the first request it stays false.
	/// </summary>
	private bool _showAdvanced;

	protected new DefaultProfile Profile { get { return (DefaultProfile)Context.Profile; } }
	protected new ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }

	public int ReferenceTokenId
	{
		// Kept in ViewState so it survives postbacks. int.MinValue means unset, and Fun_OnClick
		// inserts nothing while it is unset.
		get { return ViewState["referenceTokenId"] == null ? int.MinValue : (int)ViewState["referenceTokenId"]; }
		set { ViewState["referenceTokenId"] = value; }
	}

	public int TokenId
	{
		// Same sentinel as ReferenceTokenId. Fun_OnClick looks this id up in the script and passes
		// the found token to AddElement together with the new token.
		get { return ViewState["TokenId"] == null ? int.MinValue : (int)ViewState["TokenId"]; }
		set { ViewState["TokenId"] = value; }
	}

	public bool IsIf { get; set; }

	protected void Page_Init(object sender, EventArgs e)
	{
		if (!IsPostBack)
		{
			UserControlScriptAssistant.UserSelectedCommand("leer", "");
			Session["ShowAdvanced"] = false;

			foreach (View view in this.MultiView1.Views)
			{
				view.Controls.Clear();
			}

			// The script posts back to UpdatePanelMain once the page has loaded, so a second
			// request runs the postback branch and reads the session flag. A second registration
			// with the same type and key in one request is ignored by ScriptManager.
			ScriptManager.RegisterStartupScript(this.Page, typeof (string), "manualPostBack",
								  "__doPostBack('UpdatePanelMain', '');", true);

			this.MultiView1.ActiveViewIndex = 0;
			this.Menu1.Items[0].Selected = true;
		}
		else
		{
			// A missing session entry makes ToString throw, and an unparsable value makes Parse
			// throw; both cases fall back to false.
			try { _showAdvanced = Boolean.Parse(Session["ShowAdvanced"].ToString()); }
			catch { _showAdvanced = false; }
		}

		Visi2Helper visiHelper = new Visi2Helper(Request);

		// The lowercased language parameter defaults to "DE". German and French spellings select
		// their own lists, and any other value selects the English list. For example, "French
		// (France)" becomes "french (france)" and picks the French list.
		switch (visiHelper.GetPanelParameter("ActualLanguage", "DE").ToLower())
		{
			case "de":
			case "de (schweiz)":
			case "de (switzerland)":
			case "de (deutschland)":
			case "german":
			case "german (schweiz)":
			case "german (switzerland)":
			case "german (germany)":
				_listOfFuntions = UserControlScriptAssistant.XmlToFunctionMaperDe.GetFunctionList();
				break;
			case "fr":
			case "fr (schweiz)":
			case "fr (switzerland)":
			case "fr (france)":
			case "french":
			case "french (schweiz)":
			case "french (switzerland)":
			case "french (france)":
				_listOfFuntions = UserControlScriptAssistant.XmlToFunctionMaperFr.GetFunctionList();
				break;
			default:
				_listOfFuntions = UserControlScriptAssistant.XmlToFunctionMaperEn.GetFunctionList();
				break;
		}


		Menu1.StaticSelectedStyle.BackColor = System.Drawing.Color.Black;
		Menu1.StaticSelectedStyle.ForeColor = HouseBaseData.GlobalParameters.DefaultBlueColor;
		Menu1.StaticSelectedStyle.BorderColor = HouseBaseData.GlobalParameters.DefaultBlueColor;
		Menu1.StaticSelectedStyle.CssClass = "menuTabSelected";
		Menu1.StaticMenuItemStyle.CssClass = "menuTab";

		Menu1.StaticMenuItemStyle.BorderColor = System.Drawing.Color.Gray;

		Menu1.StaticMenuItemStyle.ItemSpacing = 500;
	}

	protected void Page_Load(object sender, EventArgs e)
	{
		var activeView = MultiView1.GetActiveView();

		// Clears every item's selection first, so at most the items matched below stay selected.
		foreach (var menu in Menu1.Items.Cast<MenuItem>())
		{
			this.Menu1.Items[Menu1.Items.IndexOf(menu)].Selected = false;
		}

		// An item is selected when the last 10 characters of its ImageUrl contain the active
		// view's ID, ignoring case. For example, an ImageUrl ending in "Dimmer.png" matches view
		// Dimmer.
		foreach (var menu in Menu1.Items.Cast<MenuItem>().Where(menu => activeView != null && menu.ImageUrl.Substring(menu.ImageUrl.Length - 10).ToLower().Contains(activeView.ID.ToLower())))
		{
			this.Menu1.Items[Menu1.Items.IndexOf(menu)].Selected = true;
		}

		// First sorts by Difficulty, then drops entries without categories. A second stable sort
		// puts non-getters (false) before getters and keeps the difficulty order inside each
		// group. Example: [getter d1, action d3, action d1] becomes [action d1, action d3, getter
		// d1].
		this._listOfFuntions = _listOfFuntions.OrderBy(o => o.Difficulty).ToList();
		_listOfFuntions.RemoveAll(o => o.Categories == null);
		this._listOfFuntions = _listOfFuntions.OrderBy(o => o.Categories.Contains("Getter")).ToList();

		// i indexes the sorted list. A function with several categories gets a button in each
		// matching placeholder, and the different prefixes keep the IDs distinct.
		for (int i = 0; i < _listOfFuntions.Count; i++)
		{
			if (_listOfFuntions[i].Categories.Contains("Exclude"))
				continue;

			if (_listOfFuntions[i].Categories.Contains("Special"))
			{
				// FunctionButton returns null for a hidden function. An empty Control is added in
				// its place because Controls.Add rejects null.
				this.PlaceHolderForSpecial.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Special", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Operation"))
			{
				this.PlaceHolderForOperation.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Operation", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Alarm"))
			{
				this.PlaceHolderForAlarm.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Alarm", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Dimmer"))
			{
				this.PlaceHolderForDimmer.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Dimmer", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Relais"))
			{
				this.PlaceHolderForRelais.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Relais", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Shutter"))
			{
				this.PlaceHolderForShutter.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Shutter", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			// Functions in the "Meteo" category go to the Temp placeholder.
			if (_listOfFuntions[i].Categories.Contains("Meteo"))
			{
				this.PlaceHolderForTemp.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Meteo", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Message"))
			{
				this.PlaceHolderForMessage.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Message", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Video"))
			{
				this.PlaceHolderForVideo.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Video", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Audio"))
			{
				this.PlaceHolderForAudio.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Audio", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Time"))
			{
				this.PlaceHolderForTime.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Time", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Camera"))
			{
				this.PlaceHolderForCamera.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Camera", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			// Functions in the "Device" category go to the Whiteware placeholder.
			if (_listOfFuntions[i].Categories.Contains("Device"))
			{
				this.PlaceHolderForWhiteware.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Device", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Access"))
			{
				this.PlaceHolderForAccess.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "Access", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
			if (_listOfFuntions[i].Categories.Contains("Log"))
			{
				// The lowercase "log" prefix has no effect on click handling, because Fun_OnClick
				// reads only the digits of the ID.
				this.PlaceHolderForLog.Controls.Add(FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, "log", _listOfFuntions[i].Categories.Contains("Getter")) ?? new Control());
			}
		}

		// Outside advanced mode, each of the 15 placeholders gets its own show-all button after
		// its function buttons. A separate instance is needed for each one because a control can
		// have only one parent.
		if (!_showAdvanced)
		{
			this.PlaceHolderForLog.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForAccess.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForWhiteware.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForCamera.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForTime.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForAudio.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForVideo.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForMessage.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForTemp.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForShutter.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForRelais.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForDimmer.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForAlarm.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForOperation.Controls.Add(CreateAdvancedButton());
			this.PlaceHolderForSpecial.Controls.Add(CreateAdvancedButton());
		}
	}

	private Panel CreateAdvancedButton()
	{
		// The button is loaded, wrapped in a styled panel, and wired to showAdvanced_OnClick. It
		// is recreated on every non-advanced request so that its click event can fire on postback.
		var showAdvanced = (UserControls_Button) this.LoadControl("~/UserControls/Button.ascx");
		showAdvanced.Width = 220;
		showAdvanced.TextSize = "13";
		showAdvanced.Attributes["style"] = "margin-top:10px;padding-bot:5px;";
		showAdvanced.Text = global::Resources.Resource.ASSISTANT_BUTTON_SHOW_ALL_FUNCTIONS;
		showAdvanced.Click += showAdvanced_OnClick;
		var pan = new Panel() {CssClass = "menuButton", ToolTip = global::Resources.Resource.ASSISTANT_BUTTON_SHOW_ALL_FUNCTIONS_TOOLTIP };
		pan.Controls.Add(showAdvanced);
		return pan;
	}

	private void showAdvanced_OnClick(object sender, EventArgs e)
	{
		// The flag takes effect only on the next request, because this request's buttons were
		// already built with _showAdvanced false. The queued postback is what rebuilds them with
		// the hidden functions visible.
		Session["ShowAdvanced"] = true;
		ScriptManager.RegisterStartupScript(this.Page, typeof (string), "manualPostBack",
							  "__doPostBack('UpdatePanelMain', '');", true);
	}

	private void Fun_OnClick(object sender, EventArgs e)
	{
		// sender is a child inside the Button user control, so its Parent is the button whose ID
		// is "<prefix>_<index>". The regex takes the first digit run, so "Dimmer_12" gives index
		// 12.
		UserControls_Button button = (UserControls_Button) ((Control) sender).Parent;

		System.Text.RegularExpressions.Match m = System.Text.RegularExpressions.Regex.Match(button.ID, @"\d+");

		Object o = Session["PrgTree"];
		if (o != null)
		{
			var script = (Sequence<Statement>) Session["PrgTree"];

			// A token is inserted only when a script tree exists in session and ReferenceTokenId
			// is set. If the reference id is the root's own id, the token is added to the root;
			// otherwise it is added to the reference token if found, and nothing is added if it is
			// not.
			if (script != null && ReferenceTokenId != int.MinValue)
			{
				var token = script.FindToken(TokenId);

				if (script.Id == ReferenceTokenId)
					script.AddElement(token, CreateFunctionFromXml(_listOfFuntions[int.Parse(m.Value)]));
				else
				{
					var reftoken = script.FindToken(ReferenceTokenId);

					if (reftoken != null)
						reftoken.AddElement(token, CreateFunctionFromXml(_listOfFuntions[int.Parse(m.Value)]));
				}
			}
		}

		((FunctionWizard.IAssistant)this.Page).GetAssistant().Visible = false;
		// The assistant is hidden and a refresh is queued whether or not anything was inserted.
		// The cast requires the hosting page to implement IAssistant.
		ScriptManager.RegisterStartupScript(this.Page, typeof (string), "manualPostBack",
			"__doPostBack('UpdatePanelMain', '');", true);
	}

	/// <summary>
	/// Returns a panel holding the button when it is visible, or null when it is not. Getters are
	/// visible only in advanced mode, with light blue for difficulty 1 and dark blue for 2 or 3.
	/// Non-getters at difficulty 1 or any value other than 2 and 3 are always visible and green; 2
	/// and 3 are darker and advanced-only. Example: a non-getter of difficulty 2 with _showAdvanced
	/// false gives null.
	/// </summary>
	protected Panel FunctionButton(string caption, int index, int difficulty, string returnType, string idPrefix, bool isGetter = false)
	{
		var function = (UserControls_Button)this.LoadControl("~/UserControls/Button.ascx");
		function.ID = idPrefix + "_" + index.ToString(CultureInfo.InvariantCulture);
		function.TextColor = "FFFFFF";
		function.Width = 220;
		function.TextSize = "13";
		function.Opaque = "80";
		function.Attributes["style"] = "margin-top:10px;padding-bot:5px;";
		// A null caption gets fixed fallback text. Otherwise the caption is reshaped by
		// ScriptHelper and then URL-encoded.
		function.Text = caption != null ? Visi2Helper.UrlEncode(ScriptHelper.CreateButtonCaption(caption)) : "Kein Text anzuzeigen";
		// The handler is attached on every request because the buttons are dynamic; without it,
		// the click would not be raised on postback.
		function.Click += new EventHandler(Fun_OnClick);
		function.TextX = 50;
		function.TextAlign = "1";
		function.SymbolX = 10;
		function.SymbolColor = "FFFFFF";
		function.Symbol = "tmi-chose-direction";
		function.SymbolSize = 26;
		if (isGetter)
		{
			switch (difficulty)
			{
				case 1:
					function.Color = "0096FF";
					break;
				case 2:
				case 3:
					function.Color = "003366";
					break;
			}
			function.Visible = _showAdvanced;
		}
		else
		{
			function.Color = "00FF00";
			switch (difficulty)
			{
				case 1:
					function.Color = "00FF00";
					break;
				case 2:
					function.Color = "009000";
					function.Visible = _showAdvanced;
					break;
				case 3:
					function.Color = "003000";
					function.Visible = _showAdvanced;
					break;
			}
			function.Symbol = "tmi-flash";
		}
		var pa = new Panel() {CssClass = function.Visible ? "menuButton" : "" };
		if (function.Visible)
		{
			pa.Controls.Add(function);
		}
		return function.Visible ? pa : null ;
	}

	/// <summary>
	/// Takes the part of FunctionName before the first "&lt;Br&gt;" and cuts it at the first '('.
	/// Without '(', IndexOf returns -1, Substring throws, and the catch keeps the whole segment.
	/// Example: "SetDimmer(id, value)&lt;Br&gt;text" gives "SetDimmer".
	/// </summary>
	protected VBToken CreateFunctionFromXml(FunctionElement xmlFunctionElement)
	{
		var temp = System.Text.RegularExpressions.Regex.Split(xmlFunctionElement.FunctionName, "<Br>");
		string name;
		try
		{
			 name = temp[0].Substring(0, temp[0].IndexOf('('));
		}
		catch (Exception)
		{
			name = temp[0]; ;
		}

		// A getter becomes an IfStmt comparing the function to an empty string literal, with an
		// empty body and an else branch. Any other function becomes a BrickFunction call with an
		// empty argument sequence.
		if (xmlFunctionElement.Categories.Contains("Getter"))
			return new IfStmt(
			                  new BrickExpression(new ID(name),
			                                      new BinaryExpression(new BinaryOperator("="),
			                                                           new StringLiteral(""))),
			                  null, null, new Sequence<Statement>(),
			                  new ElseStmt());

		return new BrickFunction(new ID(name), new Sequence<Expression>(null, null));

	}

	protected void Menu1_MenuItemClick(object sender, MenuEventArgs e)
	{
		// Each menu item's Value must be a numeric view index, because int.Parse throws on
		// anything else.
		MultiView1.ActiveViewIndex = int.Parse(e.Item.Value);

	}

	/// <summary>
	/// Hides the assistant without changing the script tree, and it needs the page to implement
	/// IAssistant just as Fun_OnClick does.
	/// </summary>
	protected void Cancel_OnClick(object sender, EventArgs e)
	{
		((FunctionWizard.IAssistant) this.Page).GetAssistant().Visible = false;
	}
}
