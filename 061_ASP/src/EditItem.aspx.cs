/*
 * Edits one item of a panel: a keypad, frame, picture, video picture, label, button or slider,
 * whose settings are stored in a per-item folder read through HouseBaseAccess. Page_Init runs on
 * every request. It resolves the item folder from the query string and settles the item type,
 * which the stored "Type" value overrides. It then creates the matching HBPanelNode subclass,
 * removes the tabs and rows that do not apply, and wires the color choosers and expression-wizard
 * buttons. Page_Load copies stored values into the controls on the first request; the picture case
 * reloads on every request. The master page's save event runs SaveAll, which writes each remaining
 * tab back through the same node and then navigates back.
 */
using System;
using System.Collections.Generic;
using System.IO;
using HouseBaseData;
using HouseBaseData.Enum;
using HouseBaseData.Panel;
using InterfacesAndClasses;
using Resources;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses2.ScriptRunner;

public partial class Panels_Computer_Panel_EditItem : Visi2PageBase
{
    /// <summary>
    /// Item type used by both switches and passed to the common tab on save; compared with quotes
    /// stripped and case ignored.
    /// </summary>
    String _objectType;
    /// <summary>
    /// Access to the item's own folder under Panels/PC_Web/&lt;Panel&gt;/Objects/&lt;guid&gt;; also
    /// read and written directly for the picture EasyMode keys.
    /// </summary>
    private HouseBaseAccess _hba;
    /// <summary>
    /// Separate access to the "Style" folder that the color choosers read from and save to, so
    /// colors are kept apart from the item's other values.
    /// </summary>
    private HouseBaseAccess _hbStyleAccess;
    /// <summary>
    /// Color choosers that the chosen Init method binds for this item type; SaveAll saves every one
    /// of them when it reaches the color tab.
    /// </summary>
    private List<UserControls_Config_ColorChooserControl> _colors;
    /// <summary>
    /// Typed node created in Init and cast back to its concrete subclass in the matching Load and
    /// Save methods; it stays null for an unknown type.
    /// </summary>
    private HBPanelNode _panelNodeItem;

    protected void Page_Init(object sender, EventArgs e)
    {
        _colors = new List<UserControls_Config_ColorChooserControl>();
        // Query string values are read again on every request because the page object is rebuilt
        // each time; Init must set them up before Load and the save handler use them.
        GeneralTab.EntryName = Request.QueryString["entryname"];
        _objectType = Request.QueryString["ObjectType"];
        // Both folder names from the query string go through CombineInside, so neither can climb
        // out of its parent with ".." or an absolute path.
        var panelPath = CombineInside(Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_Web"), Request.QueryString["Panel"]);
        _hba = new HouseBaseAccess(CombineInside(Path.Combine(panelPath, "Objects"), Request.QueryString["guid"]));
        GeneralTab.Hba = _hba;
        _hbStyleAccess = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, _hba.HauseBasePath, "Style"));

        // A non-empty "Type" stored in the item folder replaces the ObjectType query value. At
        // least one of the two must be non-null, because the switch below calls Replace on it.
        if (!string.IsNullOrEmpty(_hba.ReadText("Type", string.Empty)))
        {
            _objectType = _hba.ReadText("Type", string.Empty);
        }

        // Subscribed in Init so the master's save click, raised later in the postback, reaches
        // this page.
        Master.SaveClicked += Master_SaveClicked;

        GeneralTab.Title = Resources.Resource.CONFIG_PANEL_SETTINGS_FOR + ": " + Request.QueryString["Panel"] + "<br/>" + Resources.Resource.ITEM + ": " + Request.QueryString["guid"];

        // Quotes are stripped and the text is lowercased, so a stored value such as "\"Button\""
        // selects the button case.
        switch (_objectType.Replace("\"", "").ToLower())
        {
            case "keypad":
                InitKeypad();
                break;
            case "frame":
                InitFrame();
                break;
            case "picture":
                InitPicture();
                break;
            case "videopic":
                InitVideoPic();
                break;
            case "label":
                InitLabel();
                break;
            case "button":
                InitButton();
                break;
            case "slider":
                InitSlider();
                break;
            default:
                // An unrecognised type only hides the program tab. No node is created, and none of
                // the type-specific Load or Save methods is selected for it.
                ConfigTabPrg.Visible = false;
                break;
        }

        // Registered through ScriptManager on every request so the client-side BindEvents also
        // runs after partial postbacks.
        ScriptManager.RegisterStartupScript(this, GetType(), "initEvents", "BindEvents();", true);
    }

    /// <summary>
    /// Joins name onto baseFolder and rejects any result that resolves outside it. Example: with
    /// base C:\HB\Panels\PC_Web, the name "..\..\x" resolves to C:\HB\x, which neither equals the
    /// root nor starts with "C:\HB\Panels\PC_Web\", so it throws. The name "" or "." resolves to
    /// the root itself and is accepted.
    /// </summary>
    private static string CombineInside(string baseFolder, string name)
    {
        var combined = Path.Combine(baseFolder, name);
        // Trailing separators are trimmed from both sides so that "C:\a\" and "C:\a" compare as
        // equal.
        var root = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        var full = Path.GetFullPath(combined).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        // The separator appended to root stops a sibling folder such as PC_Web2 from passing as
        // inside PC_Web. The comparison ignores case, as Windows paths do.
        if (!full.Equals(root, StringComparison.OrdinalIgnoreCase) &&
            !full.StartsWith(root + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
        {
            throw new ArgumentException("Invalid path: " + name);
        }
        // Returns the joined path, not the normalized full path; the full path is used only for
        // the check.
        return combined;
    }

    #region init

    /// <summary>
    /// Sets up the slider. It keeps the slider, color and program tabs, removes the on-press
    /// program row and the keypad program row, and binds only the background and progress colors.
    /// </summary>
    private void InitSlider()
    {
        _panelNodeItem = new HBPanelNodeSlider(_hba.HauseBasePath);

        GeneralTab.ShowSize = true;
        GeneralTab.Type = "Slider";

        // Removed controls are no longer children of their container. SaveAll, which walks
        // MainPanelElement's children, therefore never saves them, and they do not render.
        ConfigTabButton.Parent.Controls.Remove(ConfigTabButton);
        ConfigTabLabel.Parent.Controls.Remove(ConfigTabLabel);
        ConfigTabFrame.Parent.Controls.Remove(ConfigTabFrame);
        ConfigTabImage.Parent.Controls.Remove(ConfigTabImage);
        ConfigTabVideo.Parent.Controls.Remove(ConfigTabVideo);
        ConfigTabKeypad.Parent.Controls.Remove(ConfigTabKeypad);

        ConfigRowKeyPadProgram.Parent.Controls.Remove(ConfigRowKeyPadProgram);
        ConfigRowButtonPrgOnPress.Parent.Controls.Remove(ConfigRowButtonPrgOnPress);

        Background.Hba = _hbStyleAccess;
        Background.SaveName = "SliderBGColor";

        Slidervalue.Hba = _hbStyleAccess;
        Slidervalue.SaveName = "SliderProgressColor";

        _colors.Add(Background);
        _colors.Add(Slidervalue);

        ConfigRowColorForeground.Parent.Controls.Remove(ConfigRowColorForeground);
        ConfigRowColorBlinkBG.Parent.Controls.Remove(ConfigRowColorBlinkBG);
        ConfigRowColorBlinkFG.Parent.Controls.Remove(ConfigRowColorBlinkFG);
        ConfigRowColorBGPressed.Parent.Controls.Remove(ConfigRowColorBGPressed);
        ConfigRowColorFGPressed.Parent.Controls.Remove(ConfigRowColorFGPressed);
        ConfigRowColorKeyPadOKBG.Parent.Controls.Remove(ConfigRowColorKeyPadOKBG);
        ConfigRowColorKeyPadOKFG.Parent.Controls.Remove(ConfigRowColorKeyPadOKFG);
        ConfigRowColorKeyPadCBG.Parent.Controls.Remove(ConfigRowColorKeyPadCBG);
        ConfigRowColorKeyPadCFG.Parent.Controls.Remove(ConfigRowColorKeyPadCFG);
        KeypadOKBGPressed.Parent.Controls.Remove(KeypadOKBGPressed);
        KeypadOKFGPressed.Parent.Controls.Remove(KeypadOKFGPressed);


        // Appended with += so any existing client script stays in place. The wizard's return value
        // decides whether the click goes on to post back; a false return stops it.
        ButtonSliderCurrentValue.OnClientClick += "return top.showStringExpressionWizard(" + TextBoxSliderCurrentValue.ClientID + ");";
    }

    /// <summary>
    /// init page for button
    /// </summary>
    private void InitButton()
    {
        // Button setup keeps the program, button and color tabs, and binds six style colors:
        // normal, blink and pressed, each as background and foreground.
        _panelNodeItem = new HBPanelNodeButton(_hba.HauseBasePath);
        GeneralTab.ShowSize = true;
        GeneralTab.Type = "Button";

        ConfigTabPrg.Visible = true;
        // The label tab is hidden and then removed; the removal alone already keeps it out of
        // rendering and out of SaveAll.
        ConfigTabLabel.Visible = false;
        ConfigTabLabel.Parent.Controls.Remove(ConfigTabLabel);
        ConfigTabFrame.Parent.Controls.Remove(ConfigTabFrame);
        ConfigTabImage.Parent.Controls.Remove(ConfigTabImage);
        ConfigTabVideo.Parent.Controls.Remove(ConfigTabVideo);
        ConfigTabKeypad.Parent.Controls.Remove(ConfigTabKeypad);
        ConfigTabSlider.Parent.Controls.Remove(ConfigTabSlider);

        Background.Hba = _hbStyleAccess;
        Background.SaveName = "ButtonBGColor";

        Foreground.Hba = _hbStyleAccess;
        Foreground.SaveName = "ButtonFGColor";

        BlinkBG.Hba = _hbStyleAccess;
        BlinkBG.SaveName = "BlinkBGColor";

        BlinkFG.Hba = _hbStyleAccess;
        BlinkFG.SaveName = "BlinkFGColor";

        BGPressed.Hba = _hbStyleAccess;
        BGPressed.SaveName = "PressBGColor";

        FGPressed.Hba = _hbStyleAccess;
        FGPressed.SaveName = "PressFGColor";

        _colors.Add(Background);
        _colors.Add(Foreground);
        _colors.Add(BlinkBG);
        _colors.Add(BlinkFG);
        _colors.Add(BGPressed);
        _colors.Add(FGPressed);

        ConfigRowColorKeyPadOKBG.Parent.Controls.Remove(ConfigRowColorKeyPadOKBG);
        ConfigRowColorKeyPadOKFG.Parent.Controls.Remove(ConfigRowColorKeyPadOKFG);
        ConfigRowColorKeyPadCBG.Parent.Controls.Remove(ConfigRowColorKeyPadCBG);
        ConfigRowColorKeyPadCFG.Parent.Controls.Remove(ConfigRowColorKeyPadCFG);
        KeypadOKBGPressed.Parent.Controls.Remove(KeypadOKBGPressed);
        KeypadOKFGPressed.Parent.Controls.Remove(KeypadOKFGPressed);
        ConfigRowColorSliderValue.Parent.Controls.Remove(ConfigRowColorSliderValue);

        ConfigRowKeyPadProgram.Parent.Controls.Remove(ConfigRowKeyPadProgram);

        // Each wizard button is given the ClientID of its own text box, so the client-side wizard
        // writes its result back into that box.
        ButtonIconChooserAssistant.OnClientClick += "return top.showStringExpressionWizard(" + ButtonIconChooser.IconTextBox.ClientID + ");";

        ButtonBoolPressed.OnClientClick += "return top.showBoolExpressionWizard(" + ButtonPressedTextBox.ClientID + ");";
        ButtonControlLampButton.OnClientClick += "return top.showBoolExpressionWizard(" + ButtonControlLampTextBox.ClientID + ");";

        // The bool toggles and the direct-connect button are server-side handlers. Each copies its
        // value into the expression text box that SaveButton later stores.
        ButtonControlLampBool.Click += ButtonControlLampBool_Click;
        ButtonBlinkpBool.Click += ButtonBlinkpBool_Click;
        ButtonBlinkAssistantButton.OnClientClick += "return top.showBoolExpressionWizard(" + ButtonBlinkTextBox.ClientID + ");";

        ButtonPressedBool.Click += ButtonPressedBool_Click;


        ButtonPressedConnectWith.Click += ButtonPressedConnectWith_Click;


        #region fillDropdown
        // The list is rebuilt on every request, before view state loads, so the posted selection
        // can be matched to an item when ButtonPressedConnectWith_Click runs.
        var path = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Relais");
        foreach (var dir in ScriptHelper.GetDirsFromLocation(path, "*"))
        {
            // Each relay folder adds two entries whose values are expressions. Example: a folder
            // value Kitchen gives the value GetRelaisValue("Kitchen")>0 for ON. The display text
            // uses the folder item's text.
            ButtonPressedDirectConnect.Items.Add(new ListItem(HBNode.GetResourcedType(HouseBaseType.Relais) + ": " + dir + " -" + Resources.Resource.ON, "GetRelaisValue(\"" + dir.Value + "\")>0"));
            ButtonPressedDirectConnect.Items.Add(new ListItem(HBNode.GetResourcedType(HouseBaseType.Relais) + ": " + dir + " -" + Resources.Resource.OFF, "GetRelaisValue(\"" + dir.Value + "\")=0"));
        }

        path = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Dimmer");
        foreach (var dir in ScriptHelper.GetDirsFromLocation(path, "*"))
        {
            // Dimmer folders add three entries, for on, off and full on, with the comparisons
            // shown.
            ButtonPressedDirectConnect.Items.Add(new ListItem(HBNode.GetResourcedType(HouseBaseType.Dimmer) + ": " + dir + " -" + Resources.Resource.ON, "GetDimmerValue(\"" + dir.Value + "\")>0"));
            ButtonPressedDirectConnect.Items.Add(new ListItem(HBNode.GetResourcedType(HouseBaseType.Dimmer) + ": " + dir + " -" + Resources.Resource.OFF, "GetDimmerValue(\"" + dir.Value + "\")=0"));
            ButtonPressedDirectConnect.Items.Add(new ListItem(HBNode.GetResourcedType(HouseBaseType.Dimmer) + ": " + dir + " -" + Resources.Resource.ON_COMPLETE, "GetDimmerValue(\"" + dir.Value + "\")>250"));
        }

        path = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Shutter");
        foreach (var dir in ScriptHelper.GetDirsFromLocation(path, "*"))
        {
            // Shutter folders add four entries: two test the shutter value and two test
            // GetShutterLamPos.
            ButtonPressedDirectConnect.Items.Add(new ListItem(HBNode.GetResourcedType(HouseBaseType.Shutter) + ": " + dir + " -" + Resources.Resource.UP, "GetShutterValue(\"" + dir.Value + "\")>250"));
            ButtonPressedDirectConnect.Items.Add(new ListItem(HBNode.GetResourcedType(HouseBaseType.Shutter) + ": " + dir + " -" + Resources.Resource.DOWN, "GetShutterValue(\"" + dir.Value + "\")<10"));
            ButtonPressedDirectConnect.Items.Add(new ListItem(HBNode.GetResourcedType(HouseBaseType.Shutter) + ": " + dir + " -" + Resources.Resource.BLINDS_CLOSE, "GetShutterLamPos(\"" + dir.Value + "\")<10"));
            ButtonPressedDirectConnect.Items.Add(new ListItem(HBNode.GetResourcedType(HouseBaseType.Shutter) + ": " + dir + " -" + Resources.Resource.BLINDS_OPEN, "GetShutterLamPos(\"" + dir.Value + "\")>10"));
        }
        #endregion
    }

    /// <summary>
    /// Label setup keeps the label, color and general tabs, and binds only the label background and
    /// foreground colors.
    /// </summary>
    private void InitLabel()
    {
        _panelNodeItem = new HBPanelNodeLabel(_hba.HauseBasePath);

        GeneralTab.ShowSize = true;
        GeneralTab.Type = "Label";

        ConfigTabButton.Parent.Controls.Remove(ConfigTabButton);
        ConfigTabPrg.Parent.Controls.Remove(ConfigTabPrg);
        ConfigTabFrame.Parent.Controls.Remove(ConfigTabFrame);
        ConfigTabImage.Parent.Controls.Remove(ConfigTabImage);
        ConfigTabVideo.Parent.Controls.Remove(ConfigTabVideo);
        ConfigTabKeypad.Parent.Controls.Remove(ConfigTabKeypad);
        ConfigTabSlider.Parent.Controls.Remove(ConfigTabSlider);

        Background.Hba = _hbStyleAccess;
        Background.SaveName = "LabelBGColor";

        Foreground.Hba = _hbStyleAccess;
        Foreground.SaveName = "LabelFGColor";

        _colors.Add(Background);
        _colors.Add(Foreground);

        ConfigRowColorBlinkBG.Parent.Controls.Remove(ConfigRowColorBlinkBG);
        ConfigRowColorBlinkFG.Parent.Controls.Remove(ConfigRowColorBlinkFG);
        ConfigRowColorBGPressed.Parent.Controls.Remove(ConfigRowColorBGPressed);
        ConfigRowColorFGPressed.Parent.Controls.Remove(ConfigRowColorFGPressed);
        ConfigRowColorKeyPadOKBG.Parent.Controls.Remove(ConfigRowColorKeyPadOKBG);
        ConfigRowColorKeyPadOKFG.Parent.Controls.Remove(ConfigRowColorKeyPadOKFG);
        ConfigRowColorKeyPadCBG.Parent.Controls.Remove(ConfigRowColorKeyPadCBG);
        ConfigRowColorKeyPadCFG.Parent.Controls.Remove(ConfigRowColorKeyPadCFG);
        KeypadOKBGPressed.Parent.Controls.Remove(KeypadOKBGPressed);
        KeypadOKFGPressed.Parent.Controls.Remove(KeypadOKFGPressed);
        ConfigRowColorSliderValue.Parent.Controls.Remove(ConfigRowColorSliderValue);
    }

    /// <summary>
    /// The video picture keeps no color or program tab; its only setting is the camera source
    /// chosen below.
    /// </summary>
    private void InitVideoPic()
    {
        _panelNodeItem = new HBPanelNodeVideo(_hba.HauseBasePath);

        GeneralTab.Type = "videopic";
        ConfigTabPrg.Parent.Controls.Remove(ConfigTabPrg);
        ConfigTabButton.Parent.Controls.Remove(ConfigTabButton);
        ConfigTabLabel.Parent.Controls.Remove(ConfigTabLabel);
        ConfigTabColor.Parent.Controls.Remove(ConfigTabColor);
        ConfigTabFrame.Parent.Controls.Remove(ConfigTabFrame);
        ConfigTabImage.Parent.Controls.Remove(ConfigTabImage);
        ConfigTabKeypad.Parent.Controls.Remove(ConfigTabKeypad);
        ConfigTabSlider.Parent.Controls.Remove(ConfigTabSlider);

        // One entry is added per camera folder. Underscores in the display text become spaces, and
        // the stored value comes from GetDescriptionOrName on the folder's value.
        foreach (var dir in ScriptHelper.GetDirsFromLocation(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras"), "*"))
        {
            DropDownListCameraImageSource.Items.Add(new ListItem(ScriptHelper.GetDescriptionOrName(dir.Text).Text.Replace("_", " "), ScriptHelper.GetDescriptionOrName(dir.Value).Value));
        }
    }

    /// <summary>
    /// Picture setup only removes tabs. Its dropdowns are filled in LoadPicture, which runs on
    /// every request.
    /// </summary>
    private void InitPicture()
    {
        _panelNodeItem = new HBPanelNodeImage(_hba.HauseBasePath);

        GeneralTab.Type = "Picture";

        ConfigTabButton.Parent.Controls.Remove(ConfigTabButton);
        ConfigTabLabel.Parent.Controls.Remove(ConfigTabLabel);
        ConfigTabColor.Parent.Controls.Remove(ConfigTabColor);
        ConfigTabPrg.Parent.Controls.Remove(ConfigTabPrg);
        ConfigTabFrame.Parent.Controls.Remove(ConfigTabFrame);
        ConfigTabVideo.Parent.Controls.Remove(ConfigTabVideo);
        ConfigTabKeypad.Parent.Controls.Remove(ConfigTabKeypad);
        ConfigTabSlider.Parent.Controls.Remove(ConfigTabSlider);
    }

    /// <summary>
    /// Frame setup keeps the frame tab only and wires the scroll wizard and the scroll bool toggle
    /// to the same TextBoxScroll.
    /// </summary>
    private void InitFrame()
    {
        _panelNodeItem = new HBPanelNodeFrame(_hba.HauseBasePath);

        GeneralTab.Type = "Frame";
        ConfigTabPrg.Parent.Controls.Remove(ConfigTabPrg);
        ConfigTabButton.Parent.Controls.Remove(ConfigTabButton);
        ConfigTabLabel.Parent.Controls.Remove(ConfigTabLabel);
        ConfigTabColor.Parent.Controls.Remove(ConfigTabColor);
        ConfigTabImage.Parent.Controls.Remove(ConfigTabImage);
        ConfigTabVideo.Parent.Controls.Remove(ConfigTabVideo);
        ConfigTabKeypad.Parent.Controls.Remove(ConfigTabKeypad);
        ConfigTabSlider.Parent.Controls.Remove(ConfigTabSlider);

        ButtonFrameScrollable.OnClientClick += "return top.showStringExpressionWizard(" + TextBoxScroll.ClientID + ");";
        BoolFrameScrollable.Click += BoolFrameScrollable_Click;
    }

    /// <summary>
    /// The keypad keeps the keypad, program and color tabs. It removes the button program rows but
    /// keeps the keypad program row.
    /// </summary>
    private void InitKeypad()
    {
        GeneralTab.ShowSize = false;
        GeneralTab.Type = "Keypad";
        _panelNodeItem = new HBPanelNodeKeypad(_hba.HauseBasePath);

        ConfigTabButton.Parent.Controls.Remove(ConfigTabButton);
        ConfigTabLabel.Parent.Controls.Remove(ConfigTabLabel);
        ConfigTabFrame.Parent.Controls.Remove(ConfigTabFrame);
        ConfigTabImage.Parent.Controls.Remove(ConfigTabImage);
        ConfigTabVideo.Parent.Controls.Remove(ConfigTabVideo);
        ConfigTabSlider.Parent.Controls.Remove(ConfigTabSlider);

        ConfigRowButtonPrgOnPress.Parent.Controls.Remove(ConfigRowButtonPrgOnPress);
        ConfigRowButtonPrgOnClick.Parent.Controls.Remove(ConfigRowButtonPrgOnClick);
        ConfigRowColorSliderValue.Parent.Controls.Remove(ConfigRowColorSliderValue);
        ConfigRowColorBlinkBG.Parent.Controls.Remove(ConfigRowColorBlinkBG);
        ConfigRowColorBlinkFG.Parent.Controls.Remove(ConfigRowColorBlinkFG);
        ConfigRowColorBGPressed.Parent.Controls.Remove(ConfigRowColorBGPressed);
        ConfigRowColorFGPressed.Parent.Controls.Remove(ConfigRowColorFGPressed);
        ConfigRowColorKeyPadOKBG.Parent.Controls.Remove(ConfigRowColorKeyPadOKBG);
        ConfigRowColorKeyPadOKFG.Parent.Controls.Remove(ConfigRowColorKeyPadOKFG);
        ConfigRowColorKeyPadCBG.Parent.Controls.Remove(ConfigRowColorKeyPadCBG);
        ConfigRowColorKeyPadCFG.Parent.Controls.Remove(ConfigRowColorKeyPadCFG);
        KeypadOKBGPressed.Parent.Controls.Remove(KeypadOKBGPressed);
        KeypadOKFGPressed.Parent.Controls.Remove(KeypadOKFGPressed);

        Background.Hba = _hbStyleAccess;
        // The keypad reuses the button style keys for its normal background and foreground colors.
        Background.SaveName = "ButtonBGColor";

        Foreground.Hba = _hbStyleAccess;
        Foreground.SaveName = "ButtonFGColor";

        _colors.Add(Background);
        _colors.Add(Foreground);

        // The four keypad pressed-color choosers join the saved list without being given Hba or
        // SaveName here, unlike the two above.
        _colors.Add(KeypadCBGPressed);
        _colors.Add(KeypadCFGPressed);
        _colors.Add(KeypadOKFGPressed);
        _colors.Add(KeypadOKBGPressed);

        ButtonKeypadKeysAssistant.OnClientClick += "return top.showStringExpressionWizard(" + TextBoxKeypadKeys.ClientID + ");";
    }

    #endregion

    #region load
    /// <summary>
    /// Loads the values into the controls
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        // The back link returns to the panel view in program mode for the same panel.
        Master.SetBackAds = "../Panel/ShowPanel.aspx?&Panel=" + Request.QueryString["Panel"] + "&PrgMode=1";
        GeneralTab.EntryType = _objectType;

        // Stored values are copied in only on the first request. On postbacks the controls keep
        // what the user posted.
        if (!Page.IsPostBack)
        {
            switch (_objectType.Replace("\"", string.Empty).ToLower())
            {
                case "label":
                    LoadLabel();
                    break;
                case "button":
                    LoadButton();
                    break;
                case "frame":
                    LoadFrame();
                    break;
                case "videopic":
                    LoadVideoPic();
                    break;
                case "keypad":
                    LoadKeypad();
                    break;
                case "slider":
                    LoadSlider();
                    break;
            }
        }
        // The picture case runs on every request, outside the first-request check, because
        // LoadPicture rebuilds its dropdowns each time.
        if (_objectType.Replace("\"", string.Empty).Equals("picture", StringComparison.InvariantCultureIgnoreCase))
        {
            LoadPicture();
        }
    }

    /// <summary>
    /// Each slider property is copied into its control. The alignment is selected by value, and no
    /// change is made when no list item matches.
    /// </summary>
    private void LoadSlider()
    {
        var directionValue = ((HBPanelNodeSlider)_panelNodeItem).Alignment;
        SetDropdownToValue(DropDownListSliderAlignment, directionValue);
        ButtonPrgOnClick.Program = ((HBPanelNodeSlider)_panelNodeItem).PrgOnClick;
        TextBoxSliderCurrentValue.Text = ((HBPanelNodeSlider)_panelNodeItem).CurrentValue;
        TextBoxSliderMaxValue.Text = ((HBPanelNodeSlider)_panelNodeItem).MaxValue;
        TextBoxSliderMinValue.Text = ((HBPanelNodeSlider)_panelNodeItem).MinValue;
        TextBoxSliderUnit.Text = ((HBPanelNodeSlider)_panelNodeItem).Unit;
        TextBoxSliderStepVal.Text = ((HBPanelNodeSlider)_panelNodeItem).StepVal;
        TextBoxSliderOpaque.Text = ((HBPanelNodeSlider)_panelNodeItem).Transparency;
    }

    /// <summary>
    /// Fills the keypad controls from the node; the password-or-normal choice and the font are
    /// selected by value.
    /// </summary>
    private void LoadKeypad()
    {
        string passwordOrNormalValue = ((HBPanelNodeKeypad)_panelNodeItem).PasswordOrNormalText;

        TextBoxKeypadKeys.Text = ((HBPanelNodeKeypad)_panelNodeItem).Keys;
        SetDropdownToValue(DropDownKeypadPasswordOrNormal, passwordOrNormalValue);

        string fontfaceValue = ((HBPanelNodeKeypad)_panelNodeItem).FontFace;
        SetDropdownToValue(KeypadFontDropdown, fontfaceValue);
        KeypadFontSizeTextbox.Text = ((HBPanelNodeKeypad)_panelNodeItem).FontSize;
        ButtonPrgProgram.Program = ((HBPanelNodeKeypad)_panelNodeItem).Program;
    }

    /// <summary>
    /// Selects the stored camera. A source that is no longer in the folder list leaves the default
    /// selection.
    /// </summary>
    private void LoadVideoPic()
    {
        string sourceValue = ((HBPanelNodeVideo)_panelNodeItem).VideoSource;
        SetDropdownToValue(DropDownListCameraImageSource, sourceValue);
    }

    private void LoadPicture()
    {
        // helper names the chosen meteo folder, or "Image"/empty for a plain image; helperfunction
        // is the chosen command for that folder.
        string helper = string.Empty;
        string helperfunction = string.Empty;

        if (!Page.IsPostBack)
        {
            // First request: the EasyMode choices come from the item folder, and the refresh value
            // is loaded once.
            helper = _hba.ReadText("EasyMode_Helper", string.Empty);
            helperfunction = _hba.ReadText("EasyMode_Function", string.Empty);
            TextBoxRefresh.Text = ((HBPanelNodeImage)_panelNodeItem).Refresh;
        }
        else
        {
            // Postback: the current selections are read before the lists are cleared below, so the
            // user's choice survives the rebuild.
            helper = DropDownWho.SelectedValue;
            helperfunction = DropDownWhat.SelectedValue;
        }

        DropDownWhat.Items.Clear();
        DropDownWho.Items.Clear();
        // The first entry has an empty value and means "use an image". SaveImage treats an empty
        // DropDownWho value as image mode.
        DropDownWho.Items.Add(new ListItem(Resources.Resource.CONFIG_PANEL_USE_IMAGE_INSTEAD_OF_METEO, string.Empty));

        var path = HBNode.GetNodePath(HouseBaseType.Meteo);
        var dirs = ScriptHelper.GetDirsFromLocation(path, "*");
        DropDownWho.Items.AddRange(dirs);

        // Meteo mode: the image source options are all unchecked and DropDownWhat is filled with
        // the commands offered for the selected meteo node.
        if (!string.IsNullOrEmpty(helper) && !helper.Equals("Image", StringComparison.InvariantCultureIgnoreCase))
        {
            ImageFromHB.Checked = false;
            ImageFromInternet.Checked = false;
            ImageFromIcon.Checked = false;
            SetDropdownToValue(DropDownWho, helper);
            // If the stored helper no longer matches any folder, the empty first entry stays
            // selected and no commands are loaded.
            if (!string.IsNullOrEmpty(DropDownWho.SelectedValue))
            {
                var panelNodc = new HBPanelNode(_hba.HauseBasePath, System.Threading.Thread.CurrentThread.CurrentUICulture);

                {
                    panelNodc = new HBPanelNodeImage(_hba.HauseBasePath);
                    var hbn = new HBNode(Path.Combine(path, DropDownWho.SelectedValue));
                    DropDownWhat.Items.AddRange(panelNodc.GetCommandsForType(hbn));
                    SetDropdownToValue(DropDownWhat, helperfunction);
                }
            }
        }
        else if (string.IsNullOrEmpty(helper) || helper.Equals("Image", StringComparison.InvariantCultureIgnoreCase))
        {
            // The image fields are filled only on the first request; later postbacks keep the
            // user's edits and radio choices.
            if (!Page.IsPostBack)
            {
                TextBoxImageHouseBase.Text = ((HBPanelNodeImage)_panelNodeItem).ImageInHouseBase;
                TextBoxImageInternet.Text = ((HBPanelNodeImage)_panelNodeItem).ImageOnline;
                var imageFromValue = ((HBPanelNodeImage)_panelNodeItem).ImageFrom;

                if (imageFromValue == "HouseBase")
                {
                    // A stored path that starts with a quote followed by Ressources\Icons\ is
                    // treated as an icon. Example: "\"Ressources\Icons\lamp.png\"" selects
                    // lamp.png in the icon chooser and clears the path box.
                    if (TextBoxImageHouseBase.Text.StartsWith("\"" +
                                                          Path.Combine("Ressources", "Icons") + "\\"))
                    {
                        ImageFromIcon.Checked = true;
                        IconChooserControl.Picture =
                            TextBoxImageHouseBase.Text.Substring(TextBoxImageHouseBase.Text.LastIndexOf("\\", StringComparison.Ordinal) + 1).
                            Replace("\"", string.Empty);
                        TextBoxImageHouseBase.Text = string.Empty;
                    }
                    else
                    {
                        ImageFromHB.Checked = true;
                    }
                }
                else
                {
                    // Any ImageFrom value other than "HouseBase" is shown as an internet image.
                    ImageFromInternet.Checked = true;
                }
            }
        }
    }

    /// <summary>
    /// Loads the frame's URL program, HTML and scroll setting.
    /// </summary>
    private void LoadFrame()
    {
        PrgEditURL.Program = ((HBPanelNodeFrame)_panelNodeItem).Url;
        TextBoxHTML.Text = ((HBPanelNodeFrame)_panelNodeItem).HtmlCode;
        TextBoxScroll.Text = ((HBPanelNodeFrame)_panelNodeItem).FrameScrolling;
        bool scroll;
        // The scroll setting may be an expression. Only text that parses as a bool, such as
        // "True", also sets the toggle; any other text stays in the box alone.
        if (bool.TryParse(TextBoxScroll.Text, out scroll))
        {
            BoolFrameScrollable.BoolValue = scroll;
        }
    }

    /// <summary>
    /// Copies every button property into its control. The Pressed, Blink and Flat texts also drive
    /// their bool toggles when they parse as bool.
    /// </summary>
    private void LoadButton()
    {
        ButtonText.Program = ((HBPanelNodeButton)_panelNodeItem).Text;
        string buttonFontValue = ((HBPanelNodeButton)_panelNodeItem).FontFace;
        SetDropdownToValue(ButtonFontDropdown, buttonFontValue);
        ButtonSizeTextbox.Text = ((HBPanelNodeButton)_panelNodeItem).FontSize;
        ButtonOpacity.Text = ((HBPanelNodeButton)_panelNodeItem).Transperency;
        ButtonPrgOnClick.Program = ((HBPanelNodeButton)_panelNodeItem).PrgOnClick;
        ButtonPrgOnPress.Program = ((HBPanelNodeButton)_panelNodeItem).PrgOnPress;
        ButtonLinkOnClickPrg.Program = ((HBPanelNodeButton)_panelNodeItem).OpenLinkOnClick;
        ButtonCallOnClickPrg.Program = ((HBPanelNodeButton)_panelNodeItem).CallPhoneNrOnClick;
        ButtonPressedTextBox.Text = ((HBPanelNodeButton)_panelNodeItem).Pressed;
        bool pressed;
        if (bool.TryParse(ButtonPressedTextBox.Text, out pressed))
        {
            ButtonPressedBool.BoolValue = pressed;
        }
        bool invert;
        // An InvertIfPressed value that does not parse leaves the checkbox as declared.
        if (bool.TryParse(((HBPanelNodeButton)_panelNodeItem).InvertIfPressed, out invert))
        {
            ButtonPressedInvertBackgroundCheckBox.Checked = invert;
        }

        ButtonIconChooser.IconTextBox.Text = ((HBPanelNodeButton)_panelNodeItem).Symbol;
        ButtonOpacity.Text = ((HBPanelNodeButton)_panelNodeItem).Transperency;
        ButtonBlinkTextBox.Text = ((HBPanelNodeButton)_panelNodeItem).Blink;
        bool blink;
        if (bool.TryParse(ButtonBlinkTextBox.Text, out blink))
        {
            ButtonBlinkpBool.BoolValue = blink;
        }

        ButtonIntervalTextBox.Text = ((HBPanelNodeButton)_panelNodeItem).BlinkInterval;
        ButtonControlLampTextBox.Text = ((HBPanelNodeButton)_panelNodeItem).Flat;
        bool controllamp;
        // Flat is the value edited through the control-lamp text box and toggle.
        if (bool.TryParse(ButtonControlLampTextBox.Text, out controllamp))
        {
            ButtonControlLampBool.BoolValue = controllamp;
        }
    }

    /// <summary>
    /// Loads the label settings; the integer alignment is matched as text against the dropdown
    /// values.
    /// </summary>
    private void LoadLabel()
    {
        PrgText.Program = ((HBPanelNodeLabel)_panelNodeItem).Text;

        string fontValue = ((HBPanelNodeLabel)_panelNodeItem).Font;
        SetDropdownToValue(FontTypeDropDown, fontValue);

        int allignmentValue = ((HBPanelNodeLabel)_panelNodeItem).Alignment;
        SetDropdownToValue(DropDownAllignment, allignmentValue.ToString());
        FontSizeTextBox.Text = ((HBPanelNodeLabel)_panelNodeItem).FontSize;
        TransperencyTextbox.Text = ((HBPanelNodeLabel)_panelNodeItem).Transperency;
    }

    /// <summary>
    /// Compares each item's Value to setValue with exact, case-sensitive string equality. Example:
    /// values "0","1","2" with setValue "1" give SelectedIndex 1. When several items match, the
    /// last one wins. When none match, the selection is left unchanged.
    /// </summary>
    private static void SetDropdownToValue(DropDownList dropDownControl, string setValue)
    {
        int counter = 0;

        foreach (ListItem testValue in dropDownControl.Items)
        {
            if (testValue.Value == setValue)
            {
                dropDownControl.SelectedIndex = counter;
            }
            counter++;
        }
    }
    #endregion

    #region events

    /// <summary>
    /// The bool toggles write "True" or "False" into their text boxes, the same forms that the Load
    /// methods read back with bool.TryParse.
    /// </summary>
    private void ButtonBlinkpBool_Click(object sender, EventArgs e)
    {
        ButtonBlinkTextBox.Text = ButtonBlinkpBool.BoolValue.ToString();
    }
    private void ButtonControlLampBool_Click(object sender, EventArgs e)
    {
        ButtonControlLampTextBox.Text = ButtonControlLampBool.BoolValue.ToString();
    }

    private void BoolFrameScrollable_Click(object sender, EventArgs e)
    {
        TextBoxScroll.Text = BoolFrameScrollable.BoolValue.ToString();
    }

    /// <summary>
    /// Copies the expression value of the chosen relay, dimmer or shutter entry into the pressed
    /// expression.
    /// </summary>
    private void ButtonPressedConnectWith_Click(object sender, EventArgs e)
    {
        ButtonPressedTextBox.Text = ButtonPressedDirectConnect.SelectedValue;
    }

    private void ButtonPressedBool_Click(object sender, EventArgs e)
    {
        ButtonPressedTextBox.Text = ButtonPressedBool.BoolValue.ToString();
    }

    /// <summary>
    /// Raised by the master page's save button and subscribed in Page_Init.
    /// </summary>
    private void Master_SaveClicked(object sender, EventArgs e)
    {
        SaveAll();
    }
    #endregion

    /// <summary>
    /// Saves each child of MainPanelElement according to its kind, in child order, then navigates
    /// back. Tabs removed during Init are no longer children and are skipped.
    /// </summary>
    public void SaveAll()
    {
        foreach (Control con in MainPanelElement.Controls)
        {
            // save program editor stuff
            var comPrg = con as UserControls_Config_ConfigTabPrg;
            // A program tab saves its own editors.
            if (comPrg != null)
            { comPrg.Save(); }

            // save direct property pairs
            var comProp = con as Panels_Computer_Panel_EditPanelTabCommonControl;
            // The common property tab needs the item type to decide what it writes.
            if (comProp != null)
            { comProp.Save(_objectType); }

            var comGroup = con as UserControls_Config_ConfigTabControl;
            if (comGroup != null)
            {
                // save by group
                switch (comGroup.ID)
                {
                    case "ConfigTabColor":
                        // Only the choosers registered by the Init method are saved, so colors
                        // that were never bound are left as they are.
                        foreach (var color in _colors)
                        {
                            color.Save();
                        }
                        break;
                    case "ConfigTabLabel":
                        SaveLabel();
                        break;
                    case "ConfigTabButton":
                        SaveButton();
                        break;
                    case "ConfigTabFrame":
                        SaveFrame();
                        break;
                    case "ConfigTabImage":
                        SaveImage();
                        break;
                    case "ConfigTabVideo":
                        SaveVideo();
                        break;
                    case "ConfigTabKeypad":
                        SaveKeypad();
                        break;
                    case "ConfigTabSlider":
                        SaveSlider();
                        break;
                }
            }
        }

        // Runs after every tab has been written.
        Master.Back();
    }
    

    /// <summary>
    /// Writes the slider fields back through the slider node.
    /// </summary>
    private void SaveSlider()
    {
        ((HBPanelNodeSlider)_panelNodeItem).CurrentValue = TextBoxSliderCurrentValue.Text;
        ((HBPanelNodeSlider)_panelNodeItem).Alignment = DropDownListSliderAlignment.SelectedItem.Value;
        ((HBPanelNodeSlider)_panelNodeItem).MinValue = TextBoxSliderMinValue.Text;
        ((HBPanelNodeSlider)_panelNodeItem).MaxValue = TextBoxSliderMaxValue.Text;
        ((HBPanelNodeSlider)_panelNodeItem).Unit = TextBoxSliderUnit.Text;
        ((HBPanelNodeSlider)_panelNodeItem).StepVal = TextBoxSliderStepVal.Text;
        ((HBPanelNodeSlider)_panelNodeItem).PrgOnClick = ButtonPrgOnClick.Program;
        ((HBPanelNodeSlider)_panelNodeItem).Transparency = TextBoxSliderOpaque.Text;
    }

    /// <summary>
    /// Writes the keypad fields back; the keys text has its line feeds replaced with
    /// Environment.NewLine before it is stored.
    /// </summary>
    private void SaveKeypad()
    {

        ((HBPanelNodeKeypad)_panelNodeItem).PasswordOrNormalText = DropDownKeypadPasswordOrNormal.SelectedItem.Value;
        ((HBPanelNodeKeypad)_panelNodeItem).Keys = TextBoxKeypadKeys.Text.Replace("\n", Environment.NewLine);
        ((HBPanelNodeKeypad)_panelNodeItem).FontFace = KeypadFontDropdown.SelectedValue;
        ((HBPanelNodeKeypad)_panelNodeItem).FontSize = KeypadFontSizeTextbox.Text;
        ((HBPanelNodeKeypad)_panelNodeItem).Program = ButtonPrgProgram.ProgramTextBox.Text;
    }

    /// <summary>
    /// Stores the value of the selected camera entry.
    /// </summary>
    private void SaveVideo()
    {
        ((HBPanelNodeVideo)_panelNodeItem).VideoSource = DropDownListCameraImageSource.SelectedItem.Value;
    }

    /// <summary>
    /// Image mode and meteo mode are chosen by whether a meteo folder is selected in DropDownWho.
    /// </summary>
    private void SaveImage()
    {
        // Image mode: an icon is stored as Ressources\Icons\<name>. Both icon and house-base
        // images record "HouseBase", and anything else records "URL". EasyMode_Helper is set to
        // "Image" so that LoadPicture reopens in image mode.
        if (string.IsNullOrEmpty(DropDownWho.SelectedValue))
        {
            ((HBPanelNodeImage)_panelNodeItem).ImageInHouseBase = ImageFromIcon.Checked ? Path.Combine("Ressources", "Icons", IconChooserControl.IconTextBox.Text) : TextBoxImageHouseBase.Text;
            ((HBPanelNodeImage)_panelNodeItem).ImageOnline = TextBoxImageInternet.Text;
            ((HBPanelNodeImage)_panelNodeItem).ImageFrom = ImageFromHB.Checked || ImageFromIcon.Checked ? "HouseBase" : "URL";
            _hba.WriteText("EasyMode_Helper", "Image");
            _hba.WriteText("EasyMode_Function", string.Empty);
        }
        else
        {
            ((HBPanelNodeImage)_panelNodeItem).ImageFrom = "HouseBase";
            ((HBPanelNodeImage)_panelNodeItem).ImageInHouseBase = DropDownWhat.SelectedValue;
            // Meteo mode: the chosen command is stored as the image path, and both selections are
            // recorded so that LoadPicture can reselect them.
            _hba.WriteText("EasyMode_Helper", DropDownWho.SelectedValue);
            _hba.WriteText("EasyMode_Function", DropDownWhat.SelectedValue);
        }

        ((HBPanelNodeImage)_panelNodeItem).Refresh = TextBoxRefresh.Text;
    }

    /// <summary>
    /// Writes the frame's URL program, HTML and scroll setting.
    /// </summary>
    private void SaveFrame()
    {
        ((HBPanelNodeFrame)_panelNodeItem).Url = PrgEditURL.Program;
        ((HBPanelNodeFrame)_panelNodeItem).HtmlCode = TextBoxHTML.Text;
        ((HBPanelNodeFrame)_panelNodeItem).FrameScrolling = TextBoxScroll.Text;
    }

    /// <summary>
    /// Writes every button field back. The checkbox is stored as "True" or "False", which
    /// LoadButton parses back.
    /// </summary>
    private void SaveButton()
    {
        ((HBPanelNodeButton)_panelNodeItem).Text = ButtonText.Program;
        ((HBPanelNodeButton)_panelNodeItem).PrgOnClick = ButtonPrgOnClick.Program;
        ((HBPanelNodeButton)_panelNodeItem).PrgOnPress = ButtonPrgOnPress.Program;
        ((HBPanelNodeButton)_panelNodeItem).Pressed = ButtonPressedTextBox.Text;
        ((HBPanelNodeButton)_panelNodeItem).InvertIfPressed = ButtonPressedInvertBackgroundCheckBox.Checked.ToString();
        ((HBPanelNodeButton)_panelNodeItem).Symbol = ButtonIconChooser.IconTextBox.Text;
        ((HBPanelNodeButton)_panelNodeItem).OpenLinkOnClick = ButtonLinkOnClickPrg.Program;
        ((HBPanelNodeButton)_panelNodeItem).CallPhoneNrOnClick = ButtonCallOnClickPrg.Program;
        ((HBPanelNodeButton)_panelNodeItem).FontFace = ButtonFontDropdown.SelectedValue;
        ((HBPanelNodeButton)_panelNodeItem).FontSize = ButtonSizeTextbox.Text;
        ((HBPanelNodeButton)_panelNodeItem).Transperency = ButtonOpacity.Text;
        ((HBPanelNodeButton)_panelNodeItem).Blink = ButtonBlinkTextBox.Text;
        ((HBPanelNodeButton)_panelNodeItem).BlinkInterval = ButtonIntervalTextBox.Text;
        ((HBPanelNodeButton)_panelNodeItem).Flat = ButtonControlLampTextBox.Text;
    }

    /// <summary>
    /// The alignment values must be integer strings; int.Parse throws on anything else, mirroring
    /// the int-to-string match in LoadLabel.
    /// </summary>
    private void SaveLabel()
    {
        ((HBPanelNodeLabel)_panelNodeItem).Text = PrgText.Program;
        ((HBPanelNodeLabel)_panelNodeItem).FontSize = FontSizeTextBox.Text;
        ((HBPanelNodeLabel)_panelNodeItem).Font = FontTypeDropDown.SelectedValue;
        ((HBPanelNodeLabel)_panelNodeItem).Transperency = TransperencyTextbox.Text;
        ((HBPanelNodeLabel)_panelNodeItem).Alignment = int.Parse(DropDownAllignment.SelectedValue);
    }

    /// <summary>
    /// Clears the button's icon text; the empty value is stored on the next save.
    /// </summary>
    protected void ButtonNoImage_OnClick(object sender, EventArgs e)
    {
        ButtonIconChooser.IconTextBox.Text = string.Empty;
    }

    /// <summary>
    /// Page_Load has already run LoadPicture for this postback and rebuilt DropDownWhat for the new
    /// meteo selection. Refreshing the image tab's UpdatePanel sends that list to the browser.
    /// </summary>
    protected void DropDownWho_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        ConfigTabImage.UpdatePanel.Update();
    }
}
