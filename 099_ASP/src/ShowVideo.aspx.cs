/*
 * Runs the control page for one media consumer, which is picked by the "consumer" query value and
 * stored as a folder under Actors\MediaConsumer in the house base. Page_Load checks that folder
 * and the right, then builds the page in a fixed order. InitPdaMode sets _isPdaMode, which every
 * later step reads. InitSources fills and counts the source buttons, UpdateCommandButtons counts
 * the visible command buttons, and ShowOrHideEmptyButtons uses both counters to pad the button
 * rows. Click handlers run house base scripts or write ActSource, then register client script that
 * shows or hides the panel iframe and schedules manualPostBack. The hidden field PdaExtendedMode
 * ("0" compact, "1" extended) carries the PDA layout across postbacks.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.IO;
using HouseBaseData;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using ScriptRunner;

public partial class Panels_Computer_Video_ShowVideo : Visi2PageBase
{

    //////////////////////////////////////////////////////////////////////
    //
    //  constructor
    //
    //////////////////////////////////////////////////////////////////////


    private int _numberOfVisibleCommandButtons = 1;
    /// <summary>
    /// Starts at 1 and is raised once for each source button set up in InitSources, so it is one
    /// more than the number of sources shown; _numberOfVisibleCommandButtons follows the same rule
    /// for command buttons.
    /// </summary>
    private int _numberOfVisibleSourceButtons = 1;


    //////////////////////////////////////////////////////////////////////
    //
    //  Page_Load, Initializations
    //
    //////////////////////////////////////////////////////////////////////


    private HouseBaseAccess _houseBaseAccess = null;
    /// <summary>
    /// Used only by InitSources to decide whether each source folder's panel may be listed.
    /// </summary>
    private Visi2Helper _visi2Helper = null;
    /// <summary>
    /// Set by InitPdaMode at the start of Page_Load, before every other step that reads it, so
    /// changing that call order changes the layout.
    /// </summary>
    private bool _isPdaMode = false;

    /// <summary>
    /// Runs on every request, postbacks included, so the button layout is rebuilt from the house
    /// base each time and never kept in view state.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(this.Page, this.Session);

        // The consumer value is appended raw to the MediaConsumer root; both paths are resolved
        // with GetFullPath so that ".." segments are removed before the prefix test.
        string hbRoot = Visi2Helper.HouseBasePath + "\\Actors\\MediaConsumer\\";
        string hbPath = hbRoot + Request.QueryString["consumer"];
        string hbRootFull = Path.GetFullPath(hbRoot);
        // A consumer value that resolves outside the root, for example "..\Other", fails the
        // prefix test, and so does a folder that does not exist; both cases end in the same
        // exception with the combined path in the message.
        if (!Path.GetFullPath(hbPath).StartsWith(hbRootFull, StringComparison.OrdinalIgnoreCase) || !Directory.Exists(hbPath))
        {
            throw new DirectoryNotFoundException(string.Format(Resources.Resource.MSG_FOLDER_NOT_FOUND, hbPath));
        }

        // The right is checked only after the folder has been found, and it uses the raw query
        // value as its second argument.
        SecurityHelper.CheckRight("MediaVideo_Show", Request.QueryString["consumer"]);

        _houseBaseAccess = new HouseBaseAccess(hbPath);
        _visi2Helper = new Visi2Helper(Request);

        // InitPdaMode must run first, InitSources and UpdateCommandButtons then raise the two
        // counters, and ShowOrHideEmptyButtons must come last because it consumes both counters.
        _isPdaMode = InitPdaMode();

        string source = InitSources();
        UpdateCommandButtons();
        ShowOrHideEmptyButtons();

        // The saved ActSource panel is shown only on the first load; on postbacks the click
        // handlers call ShowPanel themselves.
        if (!IsPostBack)
        {
            ShowPanel(source);
        }

        // The loading indicator is hidden on every response, postbacks included.
        this.DivAnimatedLoading.Attributes["style"] = "display:none";
        // When the iframe finishes loading, it passes the client IDs of itself and its wrapper div
        // to the client function, so the page can react to the new panel content.
        this.IFramePanel.Attributes["onload"] = "contentChangedInIFrameByIDs('" + this.IFramePanel.ClientID + "', '" + this.DivPanel.ClientID + "');";
    }

    /// <summary>
    /// Returns true only when the pdamode query value parses as a boolean true; an empty, missing
    /// or unparsable value leaves pdaMode false, because TryParse writes false on failure.
    /// </summary>
    private bool InitPdaMode()
    {
        bool pdaMode = false;
        if (!string.IsNullOrEmpty(Request.QueryString["pdamode"]))
        {
            bool.TryParse(Request.QueryString["pdamode"], out pdaMode);
        }

        // Mirrors the mode into a hidden field as "1" or "0" so client script can read it.
        IsPdaMode.Value = (pdaMode) ? "1" : "0";

        if (!pdaMode)
        {
            return false;
        }

        // PDA layout narrows the command area, the panel div and the iframe to 300 px.
        DivCommand.Attributes["style"] = "max-width:300px";
        DivPanel.Attributes["style"] = "max-width:300px";
        IFramePanel.Attributes["width"] = "300px";

        // Clearing the style makes the expand/collapse toggle visible; the symbol and tooltip show
        // the action a click would perform, so collapse when PdaExtendedMode is "1" and expand
        // otherwise.
        SpanPdaExtendedMode.Attributes["style"] = string.Empty;
        this.ButtonPdaExtendedMode.Symbol = (PdaExtendedMode.Value == "1") ? "Bt-Collapse.png" : "Bt-Expand.png";
        this.ButtonPdaExtendedMode.Tooltip = (PdaExtendedMode.Value == "1") ? Resources.Resource.COLLAPSE : Resources.Resource.EXPAND;
        this.ButtonPdaExtendedMode.UpdateImageUrl();
        
        return true;
    }

    /// <summary>
    /// Each visible button raises _numberOfVisibleCommandButtons, so the call order here decides
    /// which buttons survive the four-button cap of compact PDA mode.
    /// </summary>
    private void UpdateCommandButtons()
    {
        ShowOrHideCommandButton(this.SpanConsumerOn, "Disabled_On");
        ShowOrHideCommandButton(this.SpanVolumeDown, "Disabled_Volume");
        ShowOrHideCommandButton(this.SpanVolumeUp, "Disabled_Volume");
        ShowOrHideCommandButton(this.SpanMute, "Disabled_Mute");
        ShowOrHideCommandButton(this.SpanDefault, "Disabled_Default");

        // Fx disable
        ShowOrHideCommandButton(this.SpanF1, "Disabled_F1");
        // The F1 to F4 visibility flags come from the house base settings Disabled_F1 to
        // Disabled_F4.
        ShowOrHideCommandButton(this.SpanF2, "Disabled_F2");
        ShowOrHideCommandButton(this.SpanF3, "Disabled_F3");
        ShowOrHideCommandButton(this.SpanF4, "Disabled_F4");

        // Hide config if no rights
        ShowOrHideCommandButton(this.SpanConfig, _isPdaMode || !SecurityHelper.HasRight("MediaVideo_Edit", null));

        // Fx text & size
        this.ButtonF1.Text = _houseBaseAccess.ReadText("Txt_F1", "F1") != string.Empty ? _houseBaseAccess.ReadText("Txt_F1", "F1") : "F1";
        this.ButtonF2.Text = _houseBaseAccess.ReadText("Txt_F2", "F2") != string.Empty ? _houseBaseAccess.ReadText("Txt_F2", "F2") : "F2";
        this.ButtonF3.Text = _houseBaseAccess.ReadText("Txt_F3", "F3") != string.Empty ? _houseBaseAccess.ReadText("Txt_F3", "F3") : "F3";
        this.ButtonF4.Text = _houseBaseAccess.ReadText("Txt_F4", "F4") != string.Empty ? _houseBaseAccess.ReadText("Txt_F4", "F4") : "F4";
        this.ButtonF1.TextSize = _houseBaseAccess.ReadText("TextSize_F1", "14");
        this.ButtonF2.TextSize = _houseBaseAccess.ReadText("TextSize_F2", "14");
        this.ButtonF3.TextSize = _houseBaseAccess.ReadText("TextSize_F3", "14");
        this.ButtonF4.TextSize = _houseBaseAccess.ReadText("TextSize_F4", "14");

        // Need to store the pressed state in an attribute
        // so that scripts can use the state.
        this.ButtonConsumerOff.Pressed = ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Pressed_Off", "False"));
        this.ButtonConsumerOn.Pressed = ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Pressed_On", "False"));
        this.ButtonMute.Pressed = ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Pressed_Mute", "False"));
        this.ButtonF1.Pressed = ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Pressed_F1", "False"));
        this.ButtonF2.Pressed = ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Pressed_F2", "False"));
        this.ButtonF3.Pressed = ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Pressed_F3", "False"));
        this.ButtonF4.Pressed = ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText("Pressed_F4", "False"));
    }

    /// <summary>
    /// Reads a Disabled_* setting, which defaults to "False" and is evaluated as a boolean, then
    /// passes the result to the overload below.
    /// </summary>
    private void ShowOrHideCommandButton(Control control, string attribute)
    {
        ShowOrHideCommandButton(control, ScriptRunnerWrapper.EvalBool(_houseBaseAccess.ReadText(attribute, "False")));
    }

    /// <summary>
    /// In compact PDA mode the counter starts at 1, so after four visible buttons it reaches 5 and
    /// every later button is forced hidden. Example: On, VolDown, VolUp and Mute visible bring it
    /// to 5, so Default, F1 to F4 and Config are hidden.
    /// </summary>
    private void ShowOrHideCommandButton(Control control, bool isDisabled)
    {
        if (_isPdaMode && PdaExtendedMode.Value == "0" && _numberOfVisibleCommandButtons >= 5)
        {
            isDisabled = true;
        }

        // Only visible buttons raise the counter; hidden ones leave it unchanged.
        control.Visible = !isDisabled;

        if (!isDisabled)
        {
            _numberOfVisibleCommandButtons++;
        }
    }

    /// <summary>
    /// Pads the command row with empty buttons up to a fixed slot count, then sets which of the
    /// fixed ButtonSourceN controls appear.
    /// </summary>
    private void ShowOrHideEmptyButtons()
    {
        // 11 command slots on desktop; PDA extended uses 10 (1 + 6 + 1 + 1 + 1) and PDA compact
        // uses 5.
        int numberOfCommandButtons = 11;

        if (_isPdaMode)
        {
            // A slot count of N shows N − 1 buttons in total, because the counter starts at 1.
            numberOfCommandButtons = (PdaExtendedMode.Value == "1") ? 1 + 6 + 1 + 1 + 1 : 5;
        }

        // Each empty button is visible while the counter, read before its post-increment, is below
        // the slot count. Example on desktop: counter 1 plus 7 visible commands gives 8, so Empty1
        // to Empty3 show (8, 9, 10 < 11) and the rest hide.
        this.ButtonEmpty1.Visible = (_numberOfVisibleCommandButtons++) < numberOfCommandButtons;
        this.ButtonEmpty2.Visible = (_numberOfVisibleCommandButtons++) < numberOfCommandButtons;
        this.ButtonEmpty3.Visible = (_numberOfVisibleCommandButtons++) < numberOfCommandButtons;
        this.ButtonEmpty4.Visible = (_numberOfVisibleCommandButtons++) < numberOfCommandButtons;
        this.ButtonEmpty5.Visible = (_numberOfVisibleCommandButtons++) < numberOfCommandButtons;
        this.ButtonEmpty6.Visible = (_numberOfVisibleCommandButtons++) < numberOfCommandButtons;
        this.ButtonEmpty7.Visible = (_numberOfVisibleCommandButtons++) < numberOfCommandButtons;
        this.ButtonEmpty8.Visible = (_numberOfVisibleCommandButtons++) < numberOfCommandButtons;
        this.ButtonEmpty9.Visible = (_numberOfVisibleCommandButtons++) < numberOfCommandButtons;
        this.ButtonEmpty10.Visible = (_numberOfVisibleCommandButtons++) < numberOfCommandButtons;

        // Source slots default to 0, which hides all source buttons until a branch below sets a
        // count.
        int numberOfSourceButtons = 0;

        if (!_isPdaMode)
        {
            numberOfSourceButtons = 11;
            // The counter exceeds 11 when more than 10 sources were set up; the row then grows to
            // 22 slots, which show ButtonSource1 to 21.
            if (_numberOfVisibleSourceButtons > 11)
            {
                numberOfSourceButtons = 22;
            }
        }
        else
        {
            // Compact PDA uses 4 slots, enough for the three sources InitSources allows there.
            // Extended mode grows in steps of 5 until the slots reach the counter; for example, a
            // counter of 8 (seven sources) gives 4 → 9.
            numberOfSourceButtons = 4;
            if (PdaExtendedMode.Value == "1")
            {
                while (_numberOfVisibleSourceButtons > numberOfSourceButtons)
                {
                     numberOfSourceButtons = numberOfSourceButtons + 5;
                }
            }
        }

        // ButtonSourceN is visible when N is below the slot count. The fields still point to the
        // controls even after InitSources renamed them, so this covers both used and blank source
        // buttons.
        int i = 1;
        this.ButtonSource1.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource2.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource3.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource4.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource5.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource6.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource7.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource8.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource9.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource10.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource11.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource12.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource13.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource14.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource15.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource16.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource17.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource18.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource19.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource20.Visible = (i++) < numberOfSourceButtons;
        this.ButtonSource21.Visible = (i++) < numberOfSourceButtons;
    }


    //////////////////////////////////////////////////////////////////////
    //
    //  Source Selector Buttons
    //
    //////////////////////////////////////////////////////////////////////


    /// <summary>
    /// Handles the off button
    /// </summary>

    protected void ButtonConsumerOffClicked(object sender, EventArgs e)
    {
        // I don't know why,
        // but the sender argument to ButtonSourceClicked
        // seems never to show the right answer..?

        // pass the "Off" button 
        // override the clicked button value
        // because the input argument
        // is wrong

        ButtonSourceClicked(this.ButtonOff.GetImageButton(), e);
        // Prg_Off runs after ButtonSourceClicked has already written ActSource and moved the
        // panel. The delayed postback (500 ms default) then refreshes the page.
        ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_Off");
        CollapsePdaExtendedMode();
        ManualPostBack();
    }

    protected void ButtonConsumerOnClicked(object sender, EventArgs e)
    {
        // Runs the Prg_On script stored on this consumer's house base node.
        ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_On");
        CollapsePdaExtendedMode();
        ManualPostBack();
    }

    protected void ButtonVolumeDownClicked(object sender, EventArgs e)
    {
        // Volume steps post back at once (0 ms) rather than after the default 500 ms.
        ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_VolDn");
        CollapsePdaExtendedMode();
        ManualPostBack(0);
    }

    protected void ButtonVolumeUpClicked(object sender, EventArgs e)
    {
        // Same as volume down, but runs Prg_VolUp.
        ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_VolUp");
        CollapsePdaExtendedMode();
        ManualPostBack(0);
    }

    protected void ButtonMuteClicked(object sender, EventArgs e)
    {
        // Runs Prg_Mute; the Pressed_Mute state shown on the button is read again from the house
        // base on the postback.
        ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_Mute");
        CollapsePdaExtendedMode();
        ManualPostBack();
    }

    protected void ButtonDefaultClicked(object sender, EventArgs e)
    {
        // Runs Prg_Default and then posts back with the default delay.
        ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_Default");
        CollapsePdaExtendedMode();
        ManualPostBack();
    }

    protected void ButtonF1Clicked(object sender, EventArgs e)
    {
        // The PDA layout is collapsed before the function runs, so the postback redraws the
        // compact layout.
        CollapsePdaExtendedMode();
        ButtonFxClicked("F1");
    }

    protected void ButtonF2Clicked(object sender, EventArgs e)
    {
        CollapsePdaExtendedMode();
        ButtonFxClicked("F2");
    }

    protected void ButtonF3Clicked(object sender, EventArgs e)
    {
        CollapsePdaExtendedMode();
        ButtonFxClicked("F3");
    }

    protected void ButtonF4Clicked(object sender, EventArgs e)
    {
        CollapsePdaExtendedMode();
        ButtonFxClicked("F4");
    }

    /// <summary>
    /// Runs Prg_F1 to Prg_F4 for the given key, then optionally replaces the panel.
    /// </summary>
    private void ButtonFxClicked(string fx)
    {
        ScriptRunnerWrapper.RunScript(new HBNode(_houseBaseAccess.HauseBasePath), "Prg_" + fx);

        // The Panel_Fx setting names the panel; in PDA mode a non-empty Panel_Fx_PDA takes its
        // place.
        string panel = _houseBaseAccess.ReadText("Panel_" + fx, string.Empty);
        if (_isPdaMode && !string.IsNullOrEmpty(_houseBaseAccess.ReadText("Panel_" + fx + "_PDA", string.Empty)))
        {
            panel = _houseBaseAccess.ReadText("Panel_" + fx + "_PDA", string.Empty);
        }

        // With no panel configured, the current panel is left as it is; HidePanel is not called
        // here.
        if (!string.IsNullOrEmpty(panel))
        {
            // Up to three panel parameters (Panel_Fx_P1 to P3) are passed; empty ones are dropped
            // by ShowPanel.
            ShowPanel(
                panel,
                _houseBaseAccess.ReadText("Panel_" + fx + "_P1", string.Empty),
                _houseBaseAccess.ReadText("Panel_" + fx + "_P2", string.Empty),
                _houseBaseAccess.ReadText("Panel_" + fx + "_P3", string.Empty));
        }

        ManualPostBack();
    }

    protected void ButtonConfigClicked(object sender, EventArgs e)
    {
        // Builds the config URL from this consumer's entry name and this page's absolute URL, both
        // URL-encoded, so the config page can return here. The top frame then loads it through
        // setUrlOfCurrentIframe.
        string configPage = PopUpInfo.Get(PopUpType.ShowVideoConfiguration).ConfigPage;
        configPage = configPage + "?" + "entryname=" + Visi2Helper.UrlEncode(_houseBaseAccess.EntryName);
        configPage = configPage + "&" + "BackAds=" + Visi2Helper.UrlEncode(Request.Url.AbsoluteUri);
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + configPage + "');", true);
    }

    /// <summary>
    /// Initializes the user interface with the source selector buttons
    /// and the panels provided by the source.
    /// </summary>

    private string InitSources()
    {
        // get the active source from the house base
        string source = _houseBaseAccess.ReadText("ActSource", "Off");

        // An empty or "off" (any case) ActSource marks the Off button pressed.
        if ((source == string.Empty) || (source.ToLower() == "off"))
        {
            this.ButtonOff.Pressed = true;
        }

        // Index of the next unused ButtonSourceN control, starting at ButtonSource1.
        int i = 1;

        // for every source folder
        foreach (string sourceDir in System.IO.Directory.GetDirectories(_houseBaseAccess.HauseBasePath + "\\Sources"))
        {
            // The folder name is the source name that is later written to ActSource; a folder
            // named Off (any case) is skipped because the Off button stands for it.
            string sourceName = System.IO.Path.GetFileName(sourceDir);

            if ((string.IsNullOrEmpty(sourceDir)) || (string.IsNullOrEmpty(sourceName)) || (sourceName.ToLower() == "off"))
            {
                continue;
            }

            HouseBaseAccess iHBSource = new HouseBaseAccess(sourceDir);
            // A source whose Disabled setting is true gets no button and is not counted.
            if (iHBSource.ReadBooleanText("Disabled", "false"))
            {
                // if the source is disabled
                // continue with the next source folder
                continue;
            }

            // check rights for src/* . e.g. src/tv/id001
            if (_visi2Helper.IsPanelAllowed(iHBSource))
            {
                // In compact PDA mode only indexes 1 to 3 are filled, so at most three sources get
                // buttons; further sources are passed over without a button.
                if (!_isPdaMode || PdaExtendedMode.Value != "0" || i < 4)
                {
                    // find the next button in the user control
                    UserControls_Button button = (UserControls_Button)DivCommand.FindControl("ButtonSource" + (i++));
                    // FindControl returns null once every existing ButtonSourceN control has been
                    // used, and the loop then stops.
                    if (button == null)
                    {
                        break;
                    }

                    // synchronize the button id with the source name
                    // i.e. Source folder "Desktop" --> has the button id "ButtonSourceDesktop"
                    button.ID = "Button" + sourceName;
                    // Each button is set to Press type and opacity "80".
                    button.Type = "Press";
                    button.Opaque = "80";

                    // a text or an image may be used
                    string image = iHBSource.ReadText("SelectorPic", string.Empty);
                    string text = iHBSource.ReadText("SelectorText", string.Empty);

                    if (!string.IsNullOrEmpty(image))
                    {
                        // The picture name is turned into a file name, for example SelectorPic
                        // "Tv" gives MediaSources/Bt-MediaDist-Tv.png.
                        button.Symbol = "MediaSources/" + "Bt-MediaDist-" + image + ".png";
                        button.Tooltip = (!string.IsNullOrEmpty(text)) ? text : sourceName;
                    }
                    else
                    {
                        // Without a picture the button shows SelectorText, or the folder name when
                        // that text is empty.
                        button.Text = (!string.IsNullOrEmpty(text)) ? text : sourceName;
                    }

                    // show description as tooltip
                    string description = iHBSource.ReadText("Description", sourceName);
                    if (string.IsNullOrEmpty(description))
                    {
                        description = sourceName;
                    }
                    button.Tooltip = description;

                    // add on-click function
                    button.Click += ButtonSourceClicked;

                    // found visible source
                    _numberOfVisibleSourceButtons++;
                }
            }
        }

        // Must run after the buttons are renamed, because UpdateSourceButtons finds them by
        // "Button" plus the source name.
        UpdateSourceButtons();
        return source;
    }

    /// <summary>
    /// Shows the given panel
    /// </summary>

    private void ShowPanel(string source)
    {
        // hide the panel if no source
        if (string.IsNullOrEmpty(source))
        {
            // An empty source name, for example ActSource = "", hides the panel.
            HidePanel();
            return;
        }

        // open the source from the source name
        HouseBaseAccess hBSource = new HouseBaseAccess(_houseBaseAccess.HauseBasePath + "\\Sources\\" + source);
        // A source with no folder under Sources, such as Off, also hides the panel.
        if (!Directory.Exists(hBSource.HauseBasePath))
        {
            HidePanel();
            return;
        }

        // get the panel from the source
        string panel = hBSource.ReadText("Panel", string.Empty);
        // In PDA mode a non-empty PanelPDA setting replaces Panel.
        if (_isPdaMode &&  !string.IsNullOrEmpty(hBSource.ReadText("PanelPDA", string.Empty)))
        {
            panel = hBSource.ReadText("PanelPDA", string.Empty);
        }

        // Passes Panel_P1 to Panel_P9 from the source folder; empty values are dropped when the
        // URL is built.
        ShowPanel(
            panel,
            hBSource.ReadText("Panel_P1", string.Empty),
            hBSource.ReadText("Panel_P2", string.Empty),
            hBSource.ReadText("Panel_P3", string.Empty),
            hBSource.ReadText("Panel_P4", string.Empty),
            hBSource.ReadText("Panel_P5", string.Empty),
            hBSource.ReadText("Panel_P6", string.Empty),
            hBSource.ReadText("Panel_P7", string.Empty),
            hBSource.ReadText("Panel_P8", string.Empty),
            hBSource.ReadText("Panel_P9", string.Empty));
    }

    /// <summary>
    /// Shows the given panel
    /// </summary>

    private void ShowPanel(
        string panel,
        string p1 = null, string p2 = null, string p3 = null,
        string p4 = null, string p5 = null, string p6 = null,
        string p7 = null, string p8 = null, string p9 = null)
    {
        // Builds the iframe URL and appends only the parameters that are non-empty. For example,
        // panel "Tv" with p1 "5" gives
        // ../Panel/ShowPanel.aspx?Panel=Tv&HideButtons=true&Standalone=false&P1=5.
        if (!string.IsNullOrEmpty(panel))
        {
            // The Panel is
            string src = "../Panel/ShowPanel.aspx?" // Show Panel
                + "Panel=" + panel // panel folder
                + "&HideButtons=true" // buttons are not visible
                + "&Standalone=false" // no standalone
            ;

            if (!string.IsNullOrEmpty(p1))
            {
                src += "&P1=" + p1;
            }
            if (!string.IsNullOrEmpty(p2))
            {
                src += "&P2=" + p2;
            }
            if (!string.IsNullOrEmpty(p3))
            {
                src += "&P3=" + p3;
            }
            if (!string.IsNullOrEmpty(p4))
            {
                src += "&P4=" + p4;
            }

            if (!string.IsNullOrEmpty(p5))
            {
                src += "&P5=" + p5;
            }
            if (!string.IsNullOrEmpty(p6))
            {
                src += "&P6=" + p6;
            }
            if (!string.IsNullOrEmpty(p7))
            {
                src += "&P7=" + p7;
            }
            if (!string.IsNullOrEmpty(p8))
            {
                src += "&P8=" + p8;
            }

            if (!string.IsNullOrEmpty(p9))
            {
                src += "&P9=" + p9;
            }

            // and it shall be visible
            string script = "document.getElementById('DivPanel').style.display = ''; document.getElementById('IFramePanel').src = '" + src + "';";
            // In PDA mode the script also fixes the panel div at 300 px wide.
            if (_isPdaMode)
            {
                script += "document.getElementById('DivPanel').style.width = '300px';";
            }
            // The script runs in the browser after the response loads, which makes the wrapper div
            // visible and points the iframe at the built URL.
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, script, true);
        }
        else
        {
            // else if the panel is empty
            // then hide it
            HidePanel();
        }
    }

    /// <summary>
    /// Hide the Iframe presenting the panel.
    /// Is called when a source has no panel.
    /// </summary>

    private void HidePanel()
    {
        // hide the Iframe
        ScriptManager.RegisterStartupScript(this, GetType(),
            string.Empty, "document.getElementById('DivPanel').style.display = 'none'; document.getElementById('IFramePanel').src = 'about:blank';", true);
    }

    /// <summary>
    /// Update the source selector buttons by unpressing all except the
    /// active consumer button.
    /// </summary>

    private void UpdateSourceButtons()
    {
        // first unpress all buttons
        foreach (Control button in SpanSources.Controls)
        {
            // Clears the Pressed state on every button in SpanSources before the active ones are
            // marked again below.
            if (button is UserControls_Button)
            {
                ((UserControls_Button)button).Pressed = false;
            }
        }

        // loop all consumer directories.
        // one of those is the current consumer.
        // depress the button coresponding with
        // the active source of that consumer.

        string hbRoot = Visi2Helper.HouseBasePath + "\\Actors\\MediaConsumer\\";
        // Reads ActSource from every consumer folder, not only this one, so sources in use
        // elsewhere also appear pressed.
        foreach (string consDir in System.IO.Directory.GetDirectories(hbRoot))
        {
            HouseBaseAccess hbCons = new HouseBaseAccess(consDir);

            // read the source in the current consumer
            string activeSource = hbCons.ReadText("ActSource", "off");
            if (!string.IsNullOrEmpty(activeSource) && activeSource.ToLower() != "off")
            {
                // search the matching button on the house page
                UserControls_Button button = (UserControls_Button)SpanSources.FindControl("Button" + activeSource);
                // A source with no matching button (disabled, lacking the right or beyond the
                // available slots) is skipped.
                if (button != null)
                {
                    // The source active on this consumer gets the default blue press color; a
                    // source active only on another consumer gets "000000".
                    button.Pressed = true;

                    // optional: use a different depress color for
                    // active sources on other consumers.
                    button.PressColor = this._houseBaseAccess.ReadText("ActSource", "off").ToLower()
                        == activeSource.ToLower()
                        ? HouseBaseData.GlobalParameters.DefaultBlueColorAsHex
                        : "000000";
                }
            }
        }

        // if local source is off then depress that button too
        string localSource = _houseBaseAccess.ReadText("ActSource", "off");
        // The Off button is pressed when this consumer's ActSource is empty or "off"; InitSources
        // applies the same test.
        if (string.IsNullOrEmpty(localSource) || localSource.ToLower() == "off")
        {
            this.ButtonOff.Pressed = true;
        }
    }


    //////////////////////////////////////////////////////////////////////
    //
    //  Help functions
    //
    //////////////////////////////////////////////////////////////////////


    protected void ButtonSourceClicked(object sender, EventArgs e)
    {
        // The source name comes from the sender's parent ID, which InitSources set to "Button"
        // plus the folder name.
        string mediaConsumer = GetMediaConsumerByButton(sender);

        // Update current source
        _houseBaseAccess.WriteText("ActSource", mediaConsumer);

        // Update mixer
        HouseBaseAccess hbaSource = new HouseBaseAccess(_houseBaseAccess.HauseBasePath + "\\Sources\\" + mediaConsumer);
        // Without a source folder the handler returns here, so the mixer, the select script, the
        // panel update and the postback are all skipped.
        if (!Directory.Exists(hbaSource.HauseBasePath))
        {
            return;
        }

        // MixerMixers and MixerSwitch are read from the source folder and passed on to
        // MediaHelper, with empty text as the default.
        string mixerMixers = hbaSource.ReadText("MixerMixers", string.Empty);
        string mixerSwitch = hbaSource.ReadText("MixerSwitch", string.Empty);
        SetMixer(mixerMixers, mixerSwitch);

        // Run Source Selector Script (e.g. to set the source state)
        string prgSelect = hbaSource.ReadText("Prg_Select", string.Empty);
        // Prg_Select runs only when the source holds a non-empty Prg_Select setting.
        if (!string.IsNullOrEmpty(prgSelect))
        {
            ScriptRunnerWrapper.RunScript(new HBNode(hbaSource.HauseBasePath), "Prg_Select");
        }

        // Show Panel
        this.ShowPanel(mediaConsumer);

        // Manual Postback
        CollapsePdaExtendedMode();
        // Source changes post back at once (0 ms).
        ManualPostBack(0);
    }

    /// <summary>
    /// Both mixer calls work on the house base root, not on this consumer's folder.
    /// </summary>
    private static void SetMixer(string mixerMixers, string mixerSwitch)
    {
        MediaHelper.SetMixerMixers(Visi2Helper.HouseBasePath, mixerMixers);
        MediaHelper.SetMixerSwitch(Visi2Helper.HouseBasePath, mixerSwitch);
    }

    /// <summary>
    /// Strips the six-character "Button" prefix from the parent's ID, for example ButtonDesktop
    /// gives Desktop.
    /// </summary>
    private static string GetMediaConsumerByButton(object button)
    {
        return ((Control)button).Parent.ID.Substring("Button".Length);
    }

    /// <summary>
    /// Registers on UpdatePanelMain under the fixed key "manualPostBack"; a delay of 500 produces
    /// setTimeout('manualPostBack();', 500);.
    /// </summary>
    private void ManualPostBack(int timeInMs = 500)
    {
        // We need some delay,
        // otherwise the rendering of the house page fails and
        // there is only static preview displayed.
        ScriptManager.RegisterStartupScript(
            UpdatePanelMain,
            typeof(string),
            "manualPostBack",
            "setTimeout('manualPostBack();', " + timeInMs + ");",
            true);
    }

    /// <summary>
    /// Outside PDA mode nothing changes; in PDA mode the next render uses the compact layout.
    /// </summary>
    private void CollapsePdaExtendedMode()
    {
        if (!_isPdaMode)
        {
            return;
        }

        PdaExtendedMode.Value = "0";
    }

    /// <summary>
    /// A value of "0" switches to extended and any other value switches to compact; the postback
    /// then runs Page_Load again, which lays out the buttons for the new value.
    /// </summary>
    protected void ButtonPdaExtendedModeClicked(object sender, EventArgs e)
    {
        PdaExtendedMode.Value = (PdaExtendedMode.Value == "0") ? "1" : "0";

        // Manual Postback
        ManualPostBack(0);
    }
}
