/*
 * Shows a popup of buttons for one switch node under the HouseBase, addressed by the "path" query
 * value. Every program slot whose stored text is non-blank gets a button, and clicking it runs
 * that program and closes the popup. Scene-edit buttons follow when a short, long or extra-long
 * program contains RunScene or SzeneAufrufen, and they open the scene configuration page. The
 * fields left and top are a shared layout cursor: CreateButton and CreateEditSceneButton advance
 * it, and Page_Load reads top afterwards to size the popup. The buttons are rebuilt on every
 * request, so their Click handlers exist again on postback.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;
using InterfacesAndClasses2;

using Resources;
using UserControls;
using HouseBaseData.Sensors;
using HouseBaseData.Controls.Devices;
using ScriptRunner;
using ASP;

/// <summary>
/// Knopf-Auswahl
/// </summary>
public partial class Panels_Computer_Assistants_SetTaster_PopUpTaster : Visi2PageBase
{
    /// <summary>
    /// Horizontal pixel position of the last placed button. It starts one step (55) left of zero,
    /// so the first button lands at left 0.
    /// </summary>
    private int left = -55;
    /// <summary>
    /// Vertical pixel offset of the current button row. It grows by 55 per wrapped row and by 80
    /// before the scene row, and Page_Load adds it to the popup height.
    /// </summary>
    private int top;

    /// <summary>
    /// HouseBaseAccess-Objekt
    /// </summary>
    private HouseBaseAccess houseBaseAccess;

    /// <summary>
    /// Profil dieser Seite
    /// </summary>
    protected new DefaultProfile Profile
    {
        get
        {
            // A direct cast, so a profile of another type throws InvalidCastException rather than
            // returning null.
            return (DefaultProfile) this.Context.Profile;
        }
    }
    /// <summary>
    /// Anwendungs-Instanz
    /// </summary>
    protected new global_asax ApplicationInstance
    {
        get
        {
            // Uses "as", so this yields null rather than throwing when the application instance is
            // not a global_asax.
            return this.Context.ApplicationInstance as global_asax;
        }
    }

    /// <summary>
    /// Ladeereignisbehandlung
    /// </summary>
    /// <param name="sender">Auslöser des Ereignisses</param>
    /// <param name="e">Parameter des Ereignisses</param>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Resolves the node before anything else, because every later step reads program texts
        // through houseBaseAccess.
        this.houseBaseAccess = new HouseBaseAccess(GetNodePath(Request.QueryString["path"]));

        // Captured only on the first request: on a postback the browser's referrer would be this
        // popup itself, not the page that opened it.
        if (!this.IsPostBack)
        {
            Referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
        }

        // Runs on postbacks too, because dynamically added buttons must exist again for ASP.NET to
        // raise their Click events.
        this.CreateButtons();

        if (!this.IsPostBack)
        {
            // Computed after CreateButtons because top only reflects the wrapped rows once all
            // buttons are placed. For example, five buttons wrap once, top becomes 55 and height
            // becomes 225.
            int height = 170 + this.top;

            // A Cello switch also shows a 215 px image plus a status line, so the height is raised
            // to at least 340.
            if (this.IsCello && height < 340)
            {
                height = 340;
            }

            // Registered only on the first request. Later postbacks register close or navigation
            // scripts under the same type and empty key, and ASP.NET ignores a second registration
            // with the same key.
            this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, ScriptHelper.GetScriptResizeMapPopUp(PopUpInfo.Get(PopUpType.SetTaster).Type.ToString(), 230, height));
        }

        // Without the SensorSettings_Edit right the configuration button is hidden, so
        // ButtonCfgClicked cannot be reached from this page.
        if (!SecurityHelper.HasRight("SensorSettings_Edit"))
        {
            this.ButtonCfg.Visible = false;
        }

        // Must run before the emptiness check below: a Cello image counts as content and
        // suppresses the "not configured" message.
        this.InitCello();

        // The message appears only when no button or image was added and Prg_Custom is also blank.
        // Setting InnerText would otherwise replace the child controls.
        if ((this.ContentDiv.Controls.Count == 0) && (string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Custom", string.Empty).Trim())))
        {
            this.ContentDiv.InnerText = Resource.CONFIG_SWITCH_MSG_NOT_CONFIGURED;
        }
    }

    private bool IsCello
    {
        get
        {
            // A new HBSwitch is built on each access, so every read of IsCello asks the node
            // again.
            HBSwitch swtch = new HBSwitch(this.houseBaseAccess.HauseBasePath);

            return swtch.IsCello;
        }
    }

    /// <summary>
    /// Ermittelt den Pfad des Knotens unterhalb der HouseBase
    /// </summary>
    /// <param name="relativePath">Pfad relativ zur HouseBase</param>
    /// <returns>Vollständiger Pfad des Knotens</returns>
    private static string GetNodePath(string relativePath)
    {
        // A missing query value becomes an empty string, so the result is then the HouseBase path
        // itself.
        string path = HttpUtility.UrlDecode(relativePath) ?? string.Empty;

        foreach (string segment in path.Split('/', '\\'))
        {
            // Rejects segments made up only of dots and spaces that contain "..". For example
            // "a/../b" fails with HTTP 400, while "a..b" passes because trimming leaves "a..b".
            if (segment.Contains("..") && segment.Trim(' ', '.').Length == 0)
            {
                throw new HttpException(400, "Bad Request");
            }
        }

        // Plain concatenation: the relative path must supply its own leading separator if
        // HouseBasePath lacks a trailing one.
        return Visi2Helper.HouseBasePath + path;
    }

    /// <summary>
    /// Erzeuge die Tasten
    /// </summary>
    private void CreateButtons()
    {
        // Each slot is tested the same way: whitespace-only program text counts as unconfigured.
        // The order of these checks is the order of the buttons in the grid, four per row.
        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Short", string.Empty).Trim()))
        {
            this.CreateButton("Prg_Short", string.Empty, "tmi-switch-short", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_SHORT);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Long", string.Empty).Trim()))
        {
            this.CreateButton("Prg_Long", string.Empty, "tmi-switch-medium", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_LONG);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_XLong", string.Empty).Trim()))
        {
            this.CreateButton("Prg_XLong", string.Empty, "tmi-switch-long", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_EXTRA_LONG);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Rep", string.Empty).Trim()))
        {
            this.CreateButton("Prg_Rep", Resource.CONFIG_SWITCH_BUTTON_PRESS_CONTINUOUSLY, "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_CONTINUOUSLY);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_On", string.Empty).Trim()))
        {
            this.CreateButton("Prg_On", Resources.Resource.BUTTON_ON, "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_ON_SHORT);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_OnLong", string.Empty).Trim()))
        {
            this.CreateButton("Prg_OnLong", Resource.CONFIG_SWITCH_BUTTON_ON_LONG, "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_ON_LONG);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_OnRep", string.Empty).Trim()))
        {
            this.CreateButton("Prg_OnRep", Resource.CONFIG_SWITCH_BUTTON_ON_CONTINUOUSLY, "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_ON_CONTINUOUSLY);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Off", string.Empty).Trim()))
        {
            this.CreateButton("Prg_Off", Resources.Resource.BUTTON_OFF, "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_OFF_SHORT);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_OffLong", string.Empty).Trim()))
        {
            this.CreateButton("Prg_OffLong", Resource.CONFIG_SWITCH_BUTTON_OF_LONG, "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_OFF_LONG);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_OffRep", string.Empty).Trim()))
        {
            this.CreateButton("Prg_OffRep", Resource.CONFIG_SWITCH_BUTTON_OFF_CONTINUOUSLY, "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_OFF_CONTINUOUSLY);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Both", string.Empty).Trim()))
        {
            this.CreateButton("Prg_Both", Resource.CONFIG_SWITCH_BUTTON_BOTH, "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_ON_OFF_TOGETHER);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Brt", string.Empty).Trim()))
        {
            this.CreateButton("Prg_Brt", Resource.CONFIG_SWITCH_BUTTON_BRT, "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_BRT_X10);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Dim", string.Empty).Trim()))
        {
            this.CreateButton("Prg_Dim", Resource.CONFIG_SWITCH_BUTTON_DIM, "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_DIM_X10);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Press", string.Empty).Trim()))
        {
            this.CreateButton("Prg_Press", Resource.CONFIG_SWITCH_BUTTON_PRESS, "tmi-switch-down", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_BUTTON);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Rel", string.Empty).Trim()))
        {
            this.CreateButton("Prg_Rel", Resource.CONFIG_SWITCH_BUTTON_RELEASE, "tmi-switch-up", this.ButtonClicked, Resource.CONFIG_SWITCH_CHOICE_PRESS_RELEASE);
        }
        // Labels with a line break make CreateButton pick the small two-line text layout.
        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_fulltouch", string.Empty).Trim()))
        {
            this.CreateButton("Prg_fulltouch", "FULL\nTOUCH", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_FULLTOUCH_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Swipetoptoright", string.Empty).Trim()))
        {
            this.CreateButton("Prg_Swipetoptoright", "SWIPE\nTTR", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_FULLTOUCH_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_swipetoptoleft", string.Empty).Trim()))
        {
            this.CreateButton("Prg_swipetoptoleft", "SWIPE\nTTL", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPETOPTOLEFT_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_swipebottomtoright", string.Empty).Trim()))
        {
            this.CreateButton("Prg_swipebottomtoright", "SWIPE\nBTR", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPEBOTTOMTORIGHT_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_swipebottomtoleft", string.Empty).Trim()))
        {
            this.CreateButton("Prg_swipebottomtoleft", "SWIPE\nBTL", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPEBOTTOMTOLEFT_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_swipelefttotop", string.Empty).Trim()))
        {
            this.CreateButton("Prg_swipelefttotop", "SWIPE\nLTT", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPELEFTTOTOP_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_swipelefttobottom", string.Empty).Trim()))
        {
            this.CreateButton("Prg_swipelefttobottom", "SWIPE\nLTB", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPELEFTTOBOTTOM_TITLE);
        }
        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_swiperighttotop", string.Empty).Trim()))
        {
            this.CreateButton("Prg_swiperighttotop", "SWIPE\nRTT", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPERIGHTTOTOP_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_swiperighttobottom", string.Empty).Trim()))
        {
            this.CreateButton("Prg_swiperighttobottom", "SWIPE\nRTB", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPERIGHTTOBOTTOM_TITLE);
        }
        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_doubleswipetotop", string.Empty).Trim()))
        {
            this.CreateButton("Prg_doubleswipetotop", "DBLSWIPE\nTOTOP", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_DOUBLESWIPETOTOP_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_doubleswipetobottom", string.Empty).Trim()))
        {
            this.CreateButton("Prg_doubleswipetobottom", "DBLSWIPE\nTOBOTTOM", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_DOUBLESWIPETOBOTTOM_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_leftclick", string.Empty).Trim()))
        {
            this.CreateButton("Prg_leftclick", "LEFT\nCLICK", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_LEFTCLICK_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_rightclick", string.Empty).Trim()))
        {
            this.CreateButton("Prg_rightclick", "RIGHT\nCLICK", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_RIGHTCLICK_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_clicktopleft", string.Empty).Trim()))
        {
            this.CreateButton("Prg_clicktopleft", "CLICK\nTOPLEFT", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKTOPLEFT_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_clicktopright", string.Empty).Trim()))
        {
            this.CreateButton("Prg_clicktopright", "CLICK\nTOPRIGHT", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKTOPRIGHT_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_clickbottomleft", string.Empty).Trim()))
        {
            this.CreateButton("Prg_clickbottomleft", "CLICK\nBOTTOMLEFT", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKBOTTOMLEFT_TITLE);
        }

        if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_clickbottomright", string.Empty).Trim()))
        {
            this.CreateButton("Prg_clickbottomright", "CLICK\nBOTTOMRIGHT", "tmi-switch", this.ButtonClicked, Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKBOTTOMRIGHT_TITLE);
        }


        // Called last because it moves top below the finished button rows and resets left for its
        // own row.
        this.CreateEditSceneButtons();
    }

    /// <summary>
    /// Erzeuge einen Knopf
    /// </summary>
    /// <param name="prgFile">Programm-Datei</param>
    /// <param name="text">Text</param>
    /// <param name="symbol">Schriftart</param>
    /// <param name="eventHandler">Ereignis-Behandlung</param>
    /// <param name="tooltip">Tooltip</param>
    private void CreateButton(string prgFile, string text, string symbol, EventHandler eventHandler, string tooltip)
    {
        // Advances the cursor before placing. Columns are therefore 0, 55, 110 and 165; the fifth
        // call reaches 220, exceeds 165 and wraps to left 0 on the next row, 55 px lower.
        this.left += 55;

        if (this.left > 165)
        {
            this.top += 55;
            this.left = 0;
        }

        Panel panel = new Panel();
        // z-index 10 keeps these buttons above the Cello image, which InitCello adds later at top
        // 0.
        panel.Attributes.Add("style", "position:absolute;top:" + this.top + "px;left:" + this.left + "px;z-index:10;");

        UserControls_Button button = (UserControls_Button)this.LoadControl("~/UserControls/Button.ascx");
        if (!string.IsNullOrEmpty(symbol))
        {
            button.Symbol = symbol;
        }

        if (!string.IsNullOrEmpty(text))
        {
            button.Text = text;
        }

        button.Click += eventHandler;
        button.Tooltip = tooltip;
        // The tooltip shows the localized action name followed by the raw program text on a second
        // line.
        button.Tooltip = button.Tooltip + "\n" + this.houseBaseAccess.ReadText(prgFile, string.Empty);

        // Two-line labels get font size 7 and move the text up to y 24 with the symbol at y 0;
        // single-line labels use size 9 at y 32.
        if (button.Text.Contains("\n"))
        {
            button.TextSize = "7";
            button.SymbolY = 0;
            button.TextY = 24;
        }
        else
        {
            button.TextSize = "9";
            button.TextY = 32;
        }

        // ButtonClicked reads this attribute back to find which program to run, so it must hold
        // the slot name.
        button.Attributes["data-prg"] = prgFile;

        panel.Controls.Add(button);
        this.ContentDiv.Controls.Add(panel);
    }

    /// <summary>
    /// Adds one scene-edit button per configured short, long or extra-long slot, but only if at
    /// least one of the three programs calls a scene.
    /// </summary>
    private void CreateEditSceneButtons()
    {
        // Unconfigured slots read as empty strings, so the Contains checks below are simply false
        // for them.
        string shortPrg = this.houseBaseAccess.ReadText("Prg_Short", string.Empty);
        string longPrg = this.houseBaseAccess.ReadText("Prg_Long", string.Empty);
        string xLongPrg = this.houseBaseAccess.ReadText("Prg_XLong", string.Empty);

        if (shortPrg.Contains("RunScene") || shortPrg.Contains("SzeneAufrufen") ||
            longPrg.Contains("RunScene") || longPrg.Contains("SzeneAufrufen") ||
            xLongPrg.Contains("RunScene") || xLongPrg.Contains("SzeneAufrufen"))
        {
            // Starts a new row 80 px below the last button row and resets left so the first scene
            // button lands at 0. With at most three buttons this row never wraps.
            this.top += 80;
            this.left = -55;

            // A configured slot that does not call a scene still gets a placeholder, dimmed and
            // inactive, so the three positions stay aligned. For example, if only the short
            // program runs a scene, the long slot's button is dimmed.
            if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Short", string.Empty).Trim()))
            {
                this.CreateEditSceneButton(shortPrg, "tmi-scene-short", this.ButtonEditSceneShortClicked, Resource.CONFIG_SCENE_EDIT_BUTTON_PRESS_SHORT, shortPrg.Contains("RunScene") || shortPrg.Contains("SzeneAufrufen"));
            }

            if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_Long", string.Empty).Trim()))
            {
                this.CreateEditSceneButton(longPrg, "tmi-scene-medium", this.ButtonEditSceneLongClicked, Resource.CONFIG_SCENE_EDIT_BUTTON_PRESS_LONG, longPrg.Contains("RunScene") || longPrg.Contains("SzeneAufrufen"));
            }

            if (!string.IsNullOrEmpty(this.houseBaseAccess.ReadText("Prg_XLong", string.Empty).Trim()))
            {
                this.CreateEditSceneButton(xLongPrg, "tmi-scene-long", this.ButtonEditSceneXLongClicked, Resource.CONFIG_SCENE_EDIT_BUTTON_PRESS_EXTRA_LONG, xLongPrg.Contains("RunScene") || xLongPrg.Contains("SzeneAufrufen"));
            }
        }
    }

    /// <summary>
    /// Same placement as CreateButton but without wrapping or z-index. The isEnabled flag decides
    /// between an active button and a dimmed placeholder.
    /// </summary>
    private void CreateEditSceneButton(string prg, string symbol, EventHandler eventHandler, string tooltip, bool isEnabled)
    {
        this.left += 55;

        Panel panel = new Panel();
        panel.Attributes.Add("style", "position:absolute;top:" + this.top + "px;left:" + this.left + "px;");

        UserControls_Button button = (UserControls_Button)this.LoadControl("~/UserControls/Button.ascx");
        // Only enabled buttons get a symbol, a click handler and a tooltip carrying the program
        // text.
        if (isEnabled)
        {
            if (!string.IsNullOrEmpty(symbol))
            {
                button.Symbol = symbol;
            }

            button.Click += eventHandler;
            button.Tooltip = tooltip;
            button.Tooltip = button.Tooltip + "\n" + prg;
        }
        else
        {
            // Disabled placeholders get no Click handler, so clicking them raises no server event.
            button.Opaque = "4";
        }

        panel.Controls.Add(button);
        this.ContentDiv.Controls.Add(panel);
    }

    /// <summary>
    /// The three handlers differ only in which program slot they pass to ExecuteEditScene.
    /// </summary>
    protected void ButtonEditSceneShortClicked(object sender, EventArgs e)
    {
        this.ExecuteEditScene("Prg_Short");
    }

    protected void ButtonEditSceneLongClicked(object sender, EventArgs e)
    {
        this.ExecuteEditScene("Prg_Long");
    }

    protected void ButtonEditSceneXLongClicked(object sender, EventArgs e)
    {
        this.ExecuteEditScene("Prg_XLong");
    }

    /// <summary>
    /// Bearbeitet die Szene
    /// </summary>
    /// <param name="prgName">Name des Programmes</param>
    protected void ExecuteEditScene(string prgName)
    {
        // Re-reads the program text at click time rather than reusing the text read during page
        // build.
        string prg = this.houseBaseAccess.ReadText(prgName, string.Empty);
        int index = -1;

        if (prg.Contains("RunScene"))
        {
            // Takes the first double-quoted string after the keyword. For RunScene("Abend") the
            // quote follows the keyword, index points at "A", and the next quote ends the name,
            // giving "Abend".
            index = prg.IndexOf("\"", prg.IndexOf("RunScene")) + 1;
        }
        else if (prg.Contains("SzeneAufrufen"))
        {
            index = prg.IndexOf("\"", prg.IndexOf("SzeneAufrufen")) + 1;
        }

        // index stays -1 only when neither keyword occurs, and then nothing happens.
        if (index < 0)
        {
            return;
        }

        // Looks for the closing quote that ends the scene name; without one the method stops.
        int index2 = prg.IndexOf("\"", index);
        if (index2 < 0)
        {
            return;
        }
        // Substring from the first character after the opening quote up to, but not including, the
        // closing quote.
        string name = prg.Substring(index, index2 - index);
        string url = "/Visi2/Panels/Computer/Assistants/Scenes/ConfigScene.aspx";

        // Both the scene name and the stored referrer are URL-encoded as query values, so the
        // config page can return to where the popup was opened from.
        url = url + "?Scene=" + Visi2Helper.UrlEncode(name);
        url = url + "&BackAds=" + Visi2Helper.UrlEncode(Referer);

        // Navigation happens on the client: the script asks the top frame to load the config page
        // into the current iframe.
        this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + url + "');", true);
    }

    /// <summary>
    /// Programm ausführen
    /// </summary>
    /// <param name="sender">Schalter</param>
    /// <param name="e">Parameter</param>
    protected void ButtonClicked(object sender, EventArgs e)
    {
        // The event sender is a control inside the Button user control, so its parent is the
        // button that carries the data-prg attribute.
        UserControls_Button button = (UserControls_Button)((Control)sender).Parent;

        string prgFile = button.Attributes["data-prg"];

        // Only names starting with "prg_" in any case are run. The prefix is cut off here and
        // ExecuteScript adds "Prg_" again, so "Prg_Long" becomes "Long" and then "Prg_Long".
        if (!string.IsNullOrEmpty(prgFile) && prgFile.StartsWith("prg_", StringComparison.CurrentCultureIgnoreCase))
        {
            this.ExecuteScript(prgFile.Substring(4));
        }
    }

   /// <summary>
    /// Programm ausführen
   /// </summary>
   /// <param name="cmd">Programm</param>
    protected void ExecuteScript(string cmd)
    {
        // Runs the named program on this page's node, then closes the popup in the same response.
        ScriptRunnerWrapper.RunScript(new HouseBaseData.HBNode(this.houseBaseAccess.HauseBasePath), "Prg_" + cmd);
        this.ClosePopUp();
    }

    /// <summary>
    /// Konfiguration aufrufen
    /// </summary>
    /// <param name="sender">Schalter</param>
    /// <param name="e">Parameter</param>
    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        // The config page comes from the same popup-type entry that Page_Load uses for sizing.
        string url = PopUpInfo.Get(PopUpType.SetTaster).ConfigPage;

        // Identifies the switch by entry name and passes the original referrer so the config page
        // can navigate back.
        url = url + "?entryname=" + Visi2Helper.UrlEncode(this.houseBaseAccess.EntryName);
        url = url + "&BackAds=" + Visi2Helper.UrlEncode(Referer);

        this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + url + "');", true);
    }
    /// <summary>
    /// PopUp schließen
    /// </summary>
    private void ClosePopUp()
    {
        // Uses the same type and empty key as the other startup scripts, so only one of them takes
        // effect per response.
        this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, ScriptHelper.GetScriptCloseMapPopUp());
    }

    /// <summary>
    /// For Cello switches, adds a 215 px device image and, when a cloud device is known, a
    /// last-online line beneath it.
    /// </summary>
    private void InitCello()
    {
        HBSwitch swtch = new HBSwitch(this.houseBaseAccess.HauseBasePath);

        if (swtch.IsCello)
        {
            HBSwitchCello sw = new HBSwitchCello(swtch.HouseBasePath);
            HBCloudDevice dev = sw.CloudDevice;

            // The image is positioned at top 0, under the button panels, which sit above it
            // through their z-index.
            HtmlGenericControl c = new HtmlGenericControl("img");
            c.Attributes["src"] = "/Visi2/img/cello.png";
            c.Attributes["style"] = "width:215px;height:215px;position:absolute;top:0px";

            this.ContentDiv.Controls.Add(c);

            // Without a cloud device only the image is shown and no status line is added.
            if (dev != null)
            {
                // Online means last seen less than 10 minutes before the server's local time: 12
                // minutes ago shows red, 3 minutes ago shows green.
                bool isOnline = DateTime.Now.Subtract(dev.LastOnline).TotalMinutes < 10.0d;
                c = new HtmlGenericControl("div");
                c.InnerText = Resource.CONFIG_DEVICES_LASTONLINE + ": " + dev.LastOnline.ToString("dd.MM.yyyy HH:mm:ss");
                c.Attributes["style"] = "position:absolute;top:215px;";

                // Appends the colour to the positioning style rather than replacing it, so the
                // line stays at 215 px below the image.
                c.Attributes["style"] = c.Attributes["style"] + (isOnline ? "color:green" : "color:red");

                this.ContentDiv.Controls.Add(c);
            }
        }
    }

}
