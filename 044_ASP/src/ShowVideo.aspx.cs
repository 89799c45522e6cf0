/*
 * Renders a video control page for one house directory chosen by the "house" query value, and
 * handles its button clicks. Page_Load checks that directory, builds source buttons from its
 * subdirectories, sets up the fixed function buttons from stored text values, and then pads the
 * rows with empty buttons. These steps share visibility counters, so they must run in that order.
 * Click handlers run configured scripts, store the chosen source, set mixers and queue client
 * JavaScript through ScriptManager to show or hide a scroll panel and then confirm the selection
 * after a delay. A PDA mode, read from the "pda" query value, restyles the layout, and the
 * PdaExtendedMode hidden field switches it between compact and extended button counts.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.IO;
using InterfacesAndClasses;
using InterfacesAndClasses2;

public partial class Panels_Computer_Video_ShowVideo : Visi2PageBase
{
  /// <summary>
  /// Reads and writes the stored values of the house directory named in the query. It is created in
  /// Page_Load, and every handler and helper below depends on it.
  /// </summary>
  private HouseBaseAccess HouseBase;
  private Visi2Helper Visi2HelperInstance;
  /// <summary>
  /// Set once per request by EvaluatePdaUsage. It must be set before any button layout method runs,
  /// because those methods branch on it.
  /// </summary>
  private bool IsPdaUsed;
  /// <summary>
  /// Starts at 1, so it is one more than the number of buttons shown so far. ShowHideButton raises
  /// it for each visible function button, and ConfigEmptyButtons keeps counting from there.
  /// </summary>
  private int VisiblePdaSourceButtons = 1;
  /// <summary>
  /// Starts at 1 and rises once for each generated source button in GenerateSourceButtons.
  /// ConfigEmptyButtons later uses it to choose how many source slots to show.
  /// </summary>
  private int VisibleSourceButtons = 1;

  protected void Page_Load(object sender, EventArgs e)
  {
    Visi2Helper.SetLastAccessed(Page, Session);

    // If "house" is missing, the path ends in a separator and resolves to the base itself, which
    // IsInsideHouseBase accepts.
    var housePath = Visi2Helper.HouseBasePath + @"\" + Request.QueryString["house"];
    // Relative segments in the query value are resolved first, so a value such as "..\x" that
    // leaves the base is rejected before any directory access.
    if (!IsInsideHouseBase(housePath))
      throw new DirectoryNotFoundException(@"House path " + housePath + @" is outside the house base.");
    if (!Directory.Exists(housePath))
      throw new DirectoryNotFoundException(@"House path " + housePath + @" was removed.");

    // Runs after both path checks and before any stored house value is read.
    SecurityHelper.CheckRight(@"PersonalMediaView", Request.QueryString["right"]);

    HouseBase = new HouseBaseAccess(housePath);
    Visi2HelperInstance = new Visi2Helper(Request);
    // Must come before GenerateSourceButtons, ConfigButtons and ConfigEmptyButtons, which all read
    // IsPdaUsed.
    IsPdaUsed = EvaluatePdaUsage();
    // Button generation and the click wiring on the new buttons run on every request, including
    // postbacks. ASP.NET raises a dynamic control's Click event only if the handler is attached
    // again before events are processed.
    var lCurrentMediaControl = GenerateSourceButtons();
    // ConfigButtons must run before ConfigEmptyButtons, because the empty-button count continues
    // from the counter that ShowHideButton advances.
    ConfigButtons();
    ConfigEmptyButtons();

    // On a postback, the click handlers queue their own panel script instead.
    if (!IsPostBack)
      ShowCurrentMediaControl(lCurrentMediaControl);

    DivAnimatedLoading.Attributes["style"] = "display:none;";
    // When the iframe loads, it is resized to 1287 if DivPanel is currently displayed as block,
    // and to 950 otherwise.
    IFramePanel.Attributes["onLoad"] = @"javascript:resizeIframe(" + IFramePanel.ClientID + @", " + DivPanel.ClientID + @".style.display == ""block"" ? 1287 : 950);";
  }

  /// <summary>
  /// Resolves both paths to absolute form and compares them without regard to case. It accepts the
  /// base directory itself or anything below it. For example, with base C:\H, the path C:\H\A gives
  /// C:\H\A, which starts with C:\H\ and is accepted. The path C:\H\..\X resolves to C:\X and is
  /// refused.
  /// </summary>
  private static bool IsInsideHouseBase(string path)
  {
    var lBase = Path.GetFullPath(Visi2Helper.HouseBasePath + @"\");
    // The trailing separator stops a sibling such as C:\H2 from matching the prefix C:\H.
    if (!lBase.EndsWith(Path.DirectorySeparatorChar.ToString()))
      lBase += Path.DirectorySeparatorChar;
    var lFull = Path.GetFullPath(path);
    return lFull.StartsWith(lBase, StringComparison.OrdinalIgnoreCase)
      || string.Equals(lFull.TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar, lBase, StringComparison.OrdinalIgnoreCase);
  }

  private bool EvaluatePdaUsage()
  {
    // Stays false when "pda" is absent or is not "true" or "false" in any case, because
    // bool.TryParse sets its out value to false when it fails.
    var lPdaMode = false;

    var lTmp = Request.QueryString["pda"];
    if (!string.IsNullOrEmpty(lTmp))
      bool.TryParse(Request.QueryString["pda"], out lPdaMode);

    // Tells the client script which layout is active.
    IsPdaMode.Value = lPdaMode ? "1" : "0";
    if (!lPdaMode)
      return false;

    DivCommand.Attributes["class"] = @"dvCommand dvCommandPda";
    DivPanel.Attributes["class"] = @"dvPanel dvPanelPda";
    IFramePanel.Attributes["class"] = @"frmPanel frmPanelPda";
    SpanPdaExtendedMode.Attributes["style"] = string.Empty;
    // PdaExtendedMode is the posted hidden field. "0" means compact, so the button offers to
    // extend, and any other value offers to shrink.
    ButtonPdaExtendedMode.Symbol = PdaExtendedMode.Value == "0" ? @"PdaArrow" : @"PdaReArrow";
    ButtonPdaExtendedMode.Tooltip = PdaExtendedMode.Value == "0" ? @"Extend Pda mode." : @"Shrink_Pda mode.";
    ButtonPdaExtendedMode.UpdateImageUrl();

    return true;
  }

  /// <summary>
  /// Hides each function span when its stored value converts to true through HbaConvertToBool,
  /// which is also given the script runner. The config span is hidden in PDA mode or when the user
  /// lacks the config right. The method then sets the labels, colours, text sizes and pressed
  /// states of the F buttons and consumer buttons.
  /// </summary>
  private void ConfigButtons()
  {
    ShowHideButton(SpanConsumerOn, @"ButtonConsumerOnRight");
    ShowHideButton(SpanVolumeDown, @"ButtonVolumeDownRight");
    ShowHideButton(SpanVolumeUp, @"ButtonVolumeUpRight");
    ShowHideButton(SpanMute, @"ButtonMuteRight");
    ShowHideButton(SpanDefault, @"ButtonDefaultRight");
    ShowHideButton(SpanF1, @"ButtonF1Right");
    ShowHideButton(SpanF2, @"ButtonF2Right");
    ShowHideButton(SpanF3, @"ButtonF3Right");
    ShowHideButton(SpanF4, @"ButtonF4Right");
    // This call comes last, so in compact PDA mode the config button is the first to lose its
    // place when four buttons are already visible.
    ShowHideButton(SpanConfig, IsPdaUsed || !SecurityHelper.HasRight(@"PersonalMediaConfig"));

    // If ButtonF1Text is empty, the label is the literal "F1". Otherwise it comes from the two-key
    // read of ButtonF1TextShort and ButtonF1Text.
    ButtonF1.Text = HouseBase.ReadText(@"ButtonF1Text") != string.Empty ? HouseBase.ReadText(@"ButtonF1TextShort", @"ButtonF1Text") : @"F1";
    ButtonF2.Text = HouseBase.ReadText(@"ButtonF2Text") != string.Empty ? HouseBase.ReadText(@"ButtonF2TextShort", @"ButtonF2Text") : @"F2";
    ButtonF3.Text = HouseBase.ReadText(@"ButtonF3Text") != string.Empty ? HouseBase.ReadText(@"ButtonF3TextShort", @"ButtonF3Text") : @"F3";
    ButtonF4.Text = HouseBase.ReadText(@"ButtonF4Text") != string.Empty ? HouseBase.ReadText(@"ButtonF4TextShort", @"ButtonF4Text") : @"F4";

    ButtonF1.Color = HouseBase.ReadText(@"ButtonF1ColorCode", @"ButtonF1Color");
    ButtonF2.Color = HouseBase.ReadText(@"ButtonF2ColorCode", @"ButtonF2Color");
    ButtonF3.Color = HouseBase.ReadText(@"ButtonF3ColorCode", @"ButtonF3Color");
    ButtonF4.Color = HouseBase.ReadText(@"ButtonF4ColorCode", @"ButtonF4Color");

    ButtonF1.TextSize = HouseBase.ReadText(@"ButtonF1TextSize", @"ButtonTextSize");
    ButtonF2.TextSize = HouseBase.ReadText(@"ButtonF2TextSize", @"ButtonTextSize");
    ButtonF3.TextSize = HouseBase.ReadText(@"ButtonF3TextSize", @"ButtonTextSize");
    ButtonF4.TextSize = HouseBase.ReadText(@"ButtonF4TextSize", @"ButtonTextSize");

    ButtonConsumerOff.Pressed = Visi2Helper.HbaConvertToBool(Visi2Helper.ScriptRunner,
      HouseBase.ReadText(@"ButtonConsumerOffPressed"));
    ButtonConsumerOn.Pressed = Visi2Helper.HbaConvertToBool(Visi2Helper.ScriptRunner,
      HouseBase.ReadText(@"ButtonConsumerOnPressed"));
    ButtonMute.Pressed = Visi2Helper.HbaConvertToBool(Visi2Helper.ScriptRunner,
      HouseBase.ReadText(@"ButtonMutePressed"));
    ButtonF1.Pressed = Visi2Helper.HbaConvertToBool(Visi2Helper.ScriptRunner, HouseBase.ReadText(@"ButtonF1Pressed"));
    ButtonF2.Pressed = Visi2Helper.HbaConvertToBool(Visi2Helper.ScriptRunner, HouseBase.ReadText(@"ButtonF2Pressed"));
    ButtonF3.Pressed = Visi2Helper.HbaConvertToBool(Visi2Helper.ScriptRunner, HouseBase.ReadText(@"ButtonF3Pressed"));
    ButtonF4.Pressed = Visi2Helper.HbaConvertToBool(Visi2Helper.ScriptRunner, HouseBase.ReadText(@"ButtonF4Pressed"));
  }

  private void ShowHideButton(Control button, string textPath)
  {
    ShowHideButton(button, Visi2Helper.HbaConvertToBool(Visi2Helper.ScriptRunner,
      HouseBase.ReadText(textPath)));
  }

  /// <summary>
  /// In compact PDA mode, once the counter reaches 5, every later button is forced hidden. Because
  /// the counter starts at 1, at most four buttons become visible through this method. For example,
  /// after four visible buttons the counter is 5, so the fifth is hidden.
  /// </summary>
  private void ShowHideButton(Control button, bool hide)
  {
    if (IsPdaUsed && PdaExtendedMode.Value == @"0" && VisiblePdaSourceButtons >= 5)
      hide = true;

    button.Visible = !hide;
    if (!hide)
      VisiblePdaSourceButtons++;
  }

  /// <summary>
  /// Shows empty placeholder buttons until the function row reaches its limit. It then picks how
  /// many of the fixed source slots ButtonSource1 to ButtonSource21 to show. The limit is 11 on
  /// desktop, 10 in extended PDA mode and 5 in compact PDA mode.
  /// </summary>
  private void ConfigEmptyButtons()
  {
    var lButtonsPerPage = 11;
    if (IsPdaUsed)
      lButtonsPerPage = PdaExtendedMode.Value == "1" ? 10 : 5;

    // Each line tests the counter and then advances it. On desktop with 9 function buttons
    // visible, the counter is 10, so Empty1 is shown (10 < 11) and Empty2 onward are hidden.
    ButtonEmpty1.GetImageButton().Attributes[@"Style"] = VisiblePdaSourceButtons++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ButtonEmpty2.GetImageButton().Attributes[@"Style"] = VisiblePdaSourceButtons++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ButtonEmpty3.GetImageButton().Attributes[@"Style"] = VisiblePdaSourceButtons++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ButtonEmpty4.GetImageButton().Attributes[@"Style"] = VisiblePdaSourceButtons++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ButtonEmpty5.GetImageButton().Attributes[@"Style"] = VisiblePdaSourceButtons++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ButtonEmpty6.GetImageButton().Attributes[@"Style"] = VisiblePdaSourceButtons++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ButtonEmpty7.GetImageButton().Attributes[@"Style"] = VisiblePdaSourceButtons++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ButtonEmpty8.GetImageButton().Attributes[@"Style"] = VisiblePdaSourceButtons++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ButtonEmpty9.GetImageButton().Attributes[@"Style"] = VisiblePdaSourceButtons++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ButtonEmpty10.GetImageButton().Attributes[@"Style"] = VisiblePdaSourceButtons++ < lButtonsPerPage ? string.Empty : @"display:none;";

    if (!IsPdaUsed)
    {
      lButtonsPerPage = 11;
      // VisibleSourceButtons exceeds 11 once 11 or more source buttons have been generated, and
      // then a second row of slots is allowed.
      if (VisibleSourceButtons > 11)
        lButtonsPerPage = 22;
    }
    else
    {
      lButtonsPerPage = 4;
      if (PdaExtendedMode.Value == "1")
      {
        // Grows the limit in steps of 5 until it covers the count. For example, a count of 7 moves
        // the limit from 4 to 9.
        while (VisibleSourceButtons > lButtonsPerPage)
        {
          lButtonsPerPage += 5;
        }
      }
    }

    // Slot i is shown only while i is below the limit. A limit of 11 shows slots 1 to 10, 22 shows
    // all 21, 4 shows 1 to 3, and 9 shows 1 to 8.
    var i = 1;
    ((UserControls_Button) ButtonSource1).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource2).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource3).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource4).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource5).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource6).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource7).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource8).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource9).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource10).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource11).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource12).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource13).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource14).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource15).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource16).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource17).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource18).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource19).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource20).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
    ((UserControls_Button) ButtonSource21).GetImageButton().Attributes[@"Style"] = i++ < lButtonsPerPage ? string.Empty : @"display:none;";
  }

  protected void ButtonConsumerOffClicked(object sender, EventArgs e)
  {
    // ButtonSourceClicked derives the source from the image button's parent ID. Unless that ID
    // starts with "ButtonSource", the stored CurrentSource becomes "Off".
    ButtonSourceClicked(ButtonOff.GetImageButton(), e);
    Visi2Helper.ScriptRunner.RunScript(HouseBase.ReadText(@"RunScriptConsumerOff"));
    HideCurrentMediaControl();
    InvokeClientSideAction(500);
  }

  protected void ButtonConsumerOnClicked(object sender, EventArgs e)
  {
    Visi2Helper.ScriptRunner.RunScript(HouseBase.ReadText(@"RunScriptConsumerOn"));
    HideCurrentMediaControl();
    InvokeClientSideAction(500);
  }

  protected void ButtonVolumeDownClicked(object sender, EventArgs e)
  {
    Visi2Helper.ScriptRunner.RunScript(HouseBase.ReadText(@"RunScriptVolumeDown"));
    HideCurrentMediaControl();
    // Volume steps confirm with no delay, while on, off, mute and default wait 500 ms.
    InvokeClientSideAction(0);
  }

  protected void ButtonVolumeUpClicked(object sender, EventArgs e)
  {
    Visi2Helper.ScriptRunner.RunScript(HouseBase.ReadText(@"RunScriptVolumeUp"));
    HideCurrentMediaControl();
    InvokeClientSideAction(0);
  }

  protected void ButtonMuteClicked(object sender, EventArgs e)
  {
    Visi2Helper.ScriptRunner.RunScript(HouseBase.ReadText(@"RunScriptMute"));
    HideCurrentMediaControl();
    InvokeClientSideAction(500);
  }

  protected void ButtonDefaultClicked(object sender, EventArgs e)
  {
    Visi2Helper.ScriptRunner.RunScript(HouseBase.ReadText(@"RunScriptDefault"));
    HideCurrentMediaControl();
    InvokeClientSideAction(500);
  }

  protected void ButtonF1Clicked(object sender, EventArgs e)
  {
    HideCurrentMediaControl();
    ScriptAndShowVideo(@"F1");
  }

  protected void ButtonF2Clicked(object sender, EventArgs e)
  {
    HideCurrentMediaControl();
    ScriptAndShowVideo(@"F2");
  }

  protected void ButtonF3Clicked(object sender, EventArgs e)
  {
    HideCurrentMediaControl();
    ScriptAndShowVideo(@"F3");
  }

  protected void ButtonF4Clicked(object sender, EventArgs e)
  {
    HideCurrentMediaControl();
    ScriptAndShowVideo(@"F4");
  }

  /// <summary>
  /// Runs the RunScriptSwitch script for the given key, such as "F1". It then opens the client
  /// panel named by ButtonRunControl, using the PDA variant when one is stored, with up to three
  /// stored parameters. Confirmation uses the default 500 ms delay.
  /// </summary>
  private void ScriptAndShowVideo(string normalKindString)
  {
    Visi2Helper.ScriptRunner.RunScript(HouseBase.ReadText(@"RunScriptSwitch" + normalKindString));

    // start not default video
    var lControlType = HouseBase.ReadText(@"ButtonRunControl" + normalKindString);
    if (IsPdaUsed && !string.IsNullOrEmpty(HouseBase.ReadText(@"ButtonRunControl" + normalKindString + @"Pda")))
      lControlType = HouseBase.ReadText(@"ButtonRunControl" + normalKindString + @"Pda");

    // The numbers 2 and 3 are concatenated as text, so the keys match the "1" form, for example
    // ButtonParameterF12. An empty control type opens no panel.
    if (!string.IsNullOrEmpty(lControlType))
      ShowMediaControl(lControlType,HouseBase.ReadText(@"ButtonParameter" + normalKindString + "1"),
        HouseBase.ReadText(@"ButtonParameter" + normalKindString + 2), HouseBase.ReadText(@"ButtonParameter" + normalKindString + 3));
    InvokeClientSideAction();
  }

  protected void ButtonConfigClicked(object sender, EventArgs e)
  {
    // Builds the configuration URL carrying the encoded house entry name and the current page URL
    // as BackPath. It then navigates there through a startup script instead of a server redirect.
    var lConfigPage = PopUpInfo.Get(PopUpType.ShowVideoConfiguration).ConfigPage;
    lConfigPage += @"?path=" + Visi2Helper.UrlEncode(HouseBase.EntryName);
    lConfigPage += @"&BackPath=" + Visi2Helper.UrlEncode(Request.Url.AbsoluteUri);
    ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, @"window.location.href=""" + lConfigPage + @""";",
      true);
  }

  /// <summary>
  /// Turns each eligible subdirectory of the house into a source button. It skips "backup" in any
  /// case, directories marked disabled and panels the user may not see. In compact PDA mode only
  /// three buttons are filled, because i must stay below 4. Buttons fill the placeholders
  /// ButtonGenerated1, ButtonGenerated2 and so on in the order Directory.GetDirectories returns.
  /// The stored CurrentValue is returned for ShowCurrentMediaControl.
  /// </summary>
  private string GenerateSourceButtons()
  {
    var lCurrentSource = HouseBase.ReadText(@"CurrentValue");
    if (lCurrentSource == string.Empty || lCurrentSource.ToLower() == @"off")
      ButtonOff.Pressed = true;

    var i = 1;
    foreach (var lVideoButtonPath in Directory.GetDirectories(HouseBase.HauseBasePath + @"\"))
    {
      var lButtonHouseName = Path.GetFileName(lVideoButtonPath);
      if (string.IsNullOrEmpty(lVideoButtonPath)
          || string.IsNullOrEmpty(lButtonHouseName)
          || lButtonHouseName.ToLower() == @"backup")
        continue;

      var lButtonHouseBase = new HouseBaseAccess(lVideoButtonPath);

      if (lButtonHouseBase.ReadBooleanText(@"ButtonIsDisabled", @"False"))
        continue;

      if (!Visi2HelperInstance.IsPanelAllowed(lButtonHouseBase))
        continue;

      // i only advances when a placeholder is used, so skipped directories do not use up slots.
      if (IsPdaUsed && PdaExtendedMode.Value == "0" && i >= 4)
        continue;

      // ReSharper disable once CanBeReplacedWithTryCastAndCheckForNull
      var lButton = (UserControls_Button) DivCommand.FindControl(@"ButtonGenerated" + i++);
      if (lButton == null)
        break; // no more controls, can not create more buttons

      // Renaming the ID to "ButtonSource" plus the directory name lets GetHousePath and
      // ConfirmSourceSelect map the button back to its directory.
      lButton.ID = @"ButtonSource" + lButtonHouseName;
      lButton.Type = @"ImageButton";
      lButton.Opaque = @"True";

      var lSymbol = lButtonHouseBase.ReadText(@"ButtonSymbol");
      var lText = lButtonHouseBase.ReadText(@"ButtonText");

      if (!string.IsNullOrEmpty(lSymbol))
      {
        // With a symbol, the button shows an icon and the text moves to the tooltip. Without one,
        // the text or directory name is shown as the label.
        lButton.Symbol = @"HbaIcon" + lSymbol + @"2";
        lButton.Tooltip = !string.IsNullOrEmpty(lText) ? lText : lButtonHouseName;
      }
      else
      {
        lButton.Text = !string.IsNullOrEmpty(lText) ? lText : lButtonHouseName;
      }

      var lAlternativeText = lButtonHouseBase.ReadText(@"ButtonAlternativeText", lButtonHouseName);
      if (string.IsNullOrEmpty(lAlternativeText))
        lAlternativeText = lButtonHouseName;
      // Whatever tooltip was set above is replaced here by the alternative text, or by the
      // directory name when that text reads empty.
      lButton.Tooltip = lAlternativeText;
      
      lButton.Click += ButtonSourceClicked;
      VisibleSourceButtons++;
    }

    ConfirmSourceSelect();

    return lCurrentSource;
  }

  /// <summary>
  /// An empty source name or a missing source directory closes the panel. Otherwise the panel type
  /// is read from ConsumerControlType, or from the PDA variant when it is set, and passed on with
  /// nine parameters.
  /// </summary>
  private void ShowCurrentMediaControl(string aCurrentSource)
  {
    if (string.IsNullOrEmpty(aCurrentSource))
    {
      ShowMediaControlOff();
      return;
    }

    var lHouseBaseSource = new HouseBaseAccess(HouseBase.HauseBasePath + @"\" + aCurrentSource);
    if (!Directory.Exists(lHouseBaseSource.HauseBasePath))
    {
      ShowMediaControlOff();
      return;
    }

    var lControlType = lHouseBaseSource.ReadText(@"ConsumerControlType");
    if (IsPdaUsed && !string.IsNullOrEmpty(lHouseBaseSource.ReadText(@"ConsumerControlTypePda")))
      lControlType = lHouseBaseSource.ReadText(@"ConsumerControlTypePda");

    ShowMediaControl(lControlType,
      lHouseBaseSource.ReadText(@"ConsumerControlParameter1"),
      lHouseBaseSource.ReadText(@"ConsumerControlParameter2"),
      lHouseBaseSource.ReadText(@"ConsumerControlParameter3"),
      lHouseBaseSource.ReadText(@"ConsumerControlParameter4"),
      lHouseBaseSource.ReadText(@"ConsumerControlParameter5"),
      lHouseBaseSource.ReadText(@"ConsumerControlParameter6"),
      lHouseBaseSource.ReadText(@"ConsumerControlParameter7"),
      lHouseBaseSource.ReadText(@"ConsumerControlParameter8"),
      lHouseBaseSource.ReadText(@"ConsumerControlParameter9"));
  }

  private void ShowMediaControl(string lControlType, string parameter1 = null, string parameter2 = null, string parameter3 = null, string parameter4 = null, string parameter5 = null, string parameter6 = null, string parameter7 = null, string parameter8 = null, string parameter9 = null)
  {
    if (!string.IsNullOrEmpty(lControlType))
    {
      // Builds client script such as ShowScrollPanel( TvPanel); CurrentPanelGetValue(1, "x"); for
      // each non-empty parameter in order. An empty type hides the panel instead.
      var lScript = @"ShowScrollPanel( " + lControlType + @"Panel);";

      if (!string.IsNullOrEmpty(parameter1))
        lScript += @" CurrentPanelGetValue(1, """ + parameter1 + @""");";
      if (!string.IsNullOrEmpty(parameter2))
        lScript += @" CurrentPanelGetValue(2, """ + parameter2 + @""");";
      if (!string.IsNullOrEmpty(parameter3))
        lScript += @" CurrentPanelGetValue(3, """ + parameter3 + @""");";
      if (!string.IsNullOrEmpty(parameter4))
        lScript += @" CurrentPanelGetValue(4, """ + parameter4 + @""");";
      if (!string.IsNullOrEmpty(parameter5))
        lScript += @" CurrentPanelGetValue(5, """ + parameter5 + @""");";
      if (!string.IsNullOrEmpty(parameter6))
        lScript += @" CurrentPanelGetValue(6, """ + parameter6 + @""");";
      if (!string.IsNullOrEmpty(parameter7))
        lScript += @" CurrentPanelGetValue(7, """ + parameter7 + @""");";
      if (!string.IsNullOrEmpty(parameter8))
        lScript += @" CurrentPanelGetValue(8, """ + parameter8 + @""");";
      if (!string.IsNullOrEmpty(parameter9))
        lScript += @" CurrentPanelGetValue(9, """ + parameter9 + @""");";

      // The auto-hide timer is started with 25 / 20, which is 1 in JavaScript's floating-point
      // division, 1.25, before the panel commands run.
      var lFullScript = @" WaitAutoHide = 25; StartAutoHideTimer(WaitAutoHide / 20);" + lScript;

      if (IsPdaUsed)
        lFullScript += " AnimateView();";
      ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, lFullScript, true);
    }
    else
    {
      ShowMediaControlOff();
    }
  }

  private void ShowMediaControlOff()
  {
    ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, @"HideScrollPanel();", true);
  }

  /// <summary>
  /// Clears the pressed state of every button in SpanSources. It then scans every directory under
  /// the shared \Video\ base, not just this house, and presses the button named by each directory's
  /// CurrentValue, unless that value is empty or "off". A match with this house's CurrentSource
  /// gets the panel's SelectionColor (two-argument read with "Red"), and other matches get Blue.
  /// For example, with values "Tv" and "Radio" and CurrentSource "tv", ButtonSourceTv gets the
  /// selection colour and ButtonSourceRadio gets Blue.
  /// </summary>
  private void ConfirmSourceSelect()
  {
    foreach (var lControl in SpanSources.Controls)
    {
      if (lControl is UserControls_Button)
        ((UserControls_Button) lControl).Pressed = false;
    }

    const string lSourcesHousePath = @"\Video\";
    var lSourcesHouseBasePath = Visi2Helper.HouseBasePath + lSourcesHousePath;
    foreach (var lSourcePath in Directory.GetDirectories(lSourcesHouseBasePath)  )
    {
      var lSourceHouseBase = new HouseBaseAccess(lSourcePath);
      var lCurrentValue = lSourceHouseBase.ReadText(@"CurrentValue", @"On");

      if (string.IsNullOrEmpty(lCurrentValue) || lCurrentValue.ToLower() == @"off")
        continue;

      var lId = @"ButtonSource" + lCurrentValue;
      // ReSharper disable once CanBeReplacedWithTryCastAndCheckForNull
      var lButton = (UserControls_Button) SpanSources.FindControl(lId);
      if (lButton != null)
      {
        lButton.Pressed = true;
        lButton.PressColor = HouseBase.ReadText(@"CurrentSource").ToLower() == lCurrentValue.ToLower()
          ? Visi2HelperInstance.GetPanelParameter(@"SelectionColor", @"Red")
          : @"Blue";
      }
    }
    // ButtonOff is pressed when no source is stored or the stored source is "off", in any case.
    var lTmp = HouseBase.ReadText(@"CurrentSource");
    if (string.IsNullOrEmpty(lTmp) || lTmp.ToLower() == @"off")
      ButtonOff.Pressed = true;
  }

  /// <summary>
  /// Stores the chosen source before checking that its directory exists, so "Off" and unknown names
  /// are still saved. An existing source then sets the mixers from its MixerOutputMixers and
  /// MixerInput values, runs its RunScript if one is set, opens its panel and confirms at once.
  /// </summary>
  protected void ButtonSourceClicked(object sender, EventArgs e)
  {
    var lSourceHousePath = GetHousePath(sender);
    HouseBase.WriteText(@"CurrentSource", lSourceHousePath);

    var lSourceHouseBase = new HouseBaseAccess(HouseBase.HauseBasePath + @"\" + lSourceHousePath);
    if (!Directory.Exists(lSourceHouseBase.HauseBasePath))
      return;

    var lMixerOutputList = lSourceHouseBase.ReadText(@"MixerOutputMixers");
    var lMixerInput = lSourceHouseBase.ReadText(@"MixerInput");
    EvaluateMixers(lMixerOutputList, lMixerInput);

    var lRunScript = lSourceHouseBase.ReadText(@"RunScript");
    if (!string.IsNullOrEmpty(lRunScript))
      Visi2Helper.ScriptRunner.RunScript(lRunScript);

    ShowCurrentMediaControl(lSourceHousePath);
    // This runs after the panel script is queued, and it only resets PDA extended mode to compact.
    HideCurrentMediaControl();
    InvokeClientSideAction(0);
  }

  private static void EvaluateMixers(string lMixerOutputList, string lMixerInput)
  {
    MediaHelper.SetMixerMixers(Visi2Helper.HouseBasePath, lMixerOutputList);
    MediaHelper.SetMixerSwitch(Visi2Helper.HouseBasePath, lMixerInput);
  }

  /// <summary>
  /// The sender is the inner image button, so its parent, the button control, carries the ID. For
  /// example, "ButtonSourceTv" gives "Tv", and any other ID gives "Off". The parent ID must not be
  /// null.
  /// </summary>
  private static string GetHousePath(object sender)
  {
    var lId = ((Control) sender).Parent.ID;
    return lId.StartsWith("ButtonSource") ? lId.Substring("ButtonSource".Length) : @"Off";
  }

  private void InvokeClientSideAction(int delay = 500)
  {
    // Registered against UpdatePanelMain with the fixed key "ConfirmSelection", so it also runs
    // after partial postbacks. A delay of 500 emits Delay(500, "ConfirmSelection();").
    ScriptManager.RegisterStartupScript(UpdatePanelMain, typeof(string), @"ConfirmSelection", @"Delay(" + delay + @", ""ConfirmSelection();"")", true);
  }

  /// <summary>
  /// Outside PDA mode this does nothing. In PDA mode it returns the layout to compact for the next
  /// request.
  /// </summary>
  private void HideCurrentMediaControl()
  {
    if (!IsPdaUsed)
      return;

    PdaExtendedMode.Value = @"0";
  }

  protected void ButtonPdaExtendedModeClicked(object sender, EventArgs e)
  {
    // Page_Load has already laid out the buttons and set the toggle symbol using the previous
    // value in this request. The new value is posted back and takes effect on the next request.
    PdaExtendedMode.Value = PdaExtendedMode.Value == "0" ? "1" : "0";
    InvokeClientSideAction(0);
  }
}
