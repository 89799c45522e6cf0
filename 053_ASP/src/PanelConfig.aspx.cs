/*
 * Edits the settings of one terminal, stored as nodes under HouseBasePath\Sensors\MMIs\<terminal
 * folder>. On the first request, Initialize fills the list boxes and PanelChanged loads the
 * selected terminal's stored values into the controls. On every request, InitShowHideProperties
 * shows or hides rows based on the pdamode and advancedmode query values and the user's rights.
 * Every Get/Save helper builds its path from ListBoxPanel.SelectedItem.Value, so that selection is
 * the shared state that decides which terminal is read or written, and InitPanel must run before
 * any of them. Save, select and delete each end by reloading the top window or rebuilding the
 * lists.
 */
using System;
using System.IO;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Maps;
using HouseBaseData.Panel;
using HouseBaseData.Systems;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_PanelData_PanelConfig : Visi2PageBase
{
    /// <summary>
    /// A new instance is created in Page_Load on every request; the click handlers run later in the
    /// page lifecycle, so they always see it set.
    /// </summary>
    private Visi2Helper visi2Helper;

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(Page, Session);
        visi2Helper = new Visi2Helper(Request);

        // Lists and values are filled only on the first request. On a postback the controls keep
        // the user's posted choices, and rebuilding them here would overwrite those choices before
        // the click handlers read them.
        if (!IsPostBack)
        {
            Initialize();
        }
        
        // This runs on postbacks too, so row visibility is always recomputed from the current
        // query string and rights.
        InitShowHideProperties();

        // Pressing Enter inside the form triggers the Save image button.
        form.DefaultButton = ButtonSave.GetImageButton().UniqueID;
        // Registered as a startup script so the client-side color picker is set up again after
        // each render.
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "jscolorInit", "jscolor.init();", true);

        // The trailing "return false" cancels the button's own postback. The server-side delete
        // therefore runs only if the client confirm code sends it another way.
        ButtonDeletePanel.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_PANEL_CONFIRM_DELETE) + "'); return false;";
    }

    /// <summary>
    /// Erweiterter Modus.
    /// </summary>
    private bool IsAdvancedMode => !String.IsNullOrEmpty(Request.QueryString["advancedmode"])
                                   && Boolean.TryParse(Request.QueryString["advancedmode"], out var isAdvancedMode)
                                   && isAdvancedMode && SecurityHelper.HasRight("MMI_AdvancedSettings");

    /// <summary>
    /// Shows or hides rows by writing inline display styles: "display:" shows a row, "display:none"
    /// hides it. Rows not touched here keep the styling from the markup. It also records the PDA
    /// flag in the hidden field IsPdaMode, which the save and reload code read later.
    /// </summary>
    private void InitShowHideProperties()
    {
        var pdaMode = false;

        // Only a value that Boolean.TryParse accepts as true turns PDA mode on. For example,
        // "True" gives "1", while "1" or "yes" fail to parse and give "0".
        if (!String.IsNullOrEmpty(Request.QueryString["pdamode"]) && Boolean.TryParse(Request.QueryString["pdamode"], out pdaMode) && pdaMode)
        {
            IsPdaMode.Value = "1";
        }
        else
        {
            IsPdaMode.Value = "0";
        }

        // In PDA mode none of these rows are changed here.
        if (!pdaMode)
        {
            tr_touchpanel.Attributes["style"]   = "display:";
            tr_clock.Attributes["style"]        = "display:none";
            tr_background.Attributes["style"]   = "display:none";

            // Advanced rows appear only when advancedmode parses as true and the user has
            // MMI_AdvancedSettings. These are the same conditions under which
            // SaveParametersWithoutWallpaper writes the advanced values.
            if (IsAdvancedMode)
            {
                tr_choosepanel.Attributes["style"]        = "display:";
                tr_description.Attributes["style"]        = "display:";
                tr_language.Attributes["style"]           = "display:";
                tr_panel_grid.Attributes["style"]         = "display:";
                tr_fixed_view.Attributes["style"]         = "display:";
                tr_sidepanel.Attributes["style"]          = "display:";
                tr_media_entries.Attributes["style"]      = "display:";
                tr_map.Attributes["style"]                = "display:";
                tr_topo_zoom_mode.Attributes["style"]     = "display:";
                tr_advanced_header.Attributes["style"]    = "display:";
                tr_advanced.Attributes["style"]           = "display:";
                tr_advanced_autoboot.Attributes["style"]  = "display:";
                tr_advanced_features.Attributes["style"]  = "display:";
                tr_advanced_links.Attributes["style"]     = "display:";
                // Needs the extra right MMI_Edit_UserLevel, which is the same right checked before
                // the user levels are saved.
                tr_advanced_security.Attributes["style"]  = SecurityHelper.HasRight("MMI_Edit_UserLevel")
                    ? "display:" : "display:none";
                tr_advanced_voip.Attributes["style"]      = "display:";
            }
        }

        // ButtonSaveClicked checks this right again, so hiding the button is not the only check.
        if (!SecurityHelper.HasRight("MMI_Edit"))
        {
            ButtonSave.Visible = false;
        }
    }

    /// <summary>
    /// The order matters. InitPanel comes first because every later reader uses
    /// ListBoxPanel.SelectedItem. PanelChanged comes last because it selects values in the lists
    /// built before it. Initialize is also called after a delete to rebuild the page.
    /// </summary>
    private void Initialize()
    {
        InitPanel(visi2Helper);
        InitFixedView();
        InitSidePanel();
        InitLanguage(visi2Helper);
        InitTopoDisplayMode();
        InitTopoZoomMode();
        PanelChanged();
    }

    /// <summary>
    /// Each subdirectory of Sensors\MMIs becomes one list item. Its text is the stored Description,
    /// or the folder name when that is empty; its value is the folder name in lower case. That
    /// value is what all the path-building helpers append.
    /// </summary>
    private void InitPanel(Visi2Helper visi2Helper)
    {
        ListBoxPanel.Items.Clear();

        var dirInfo = Directory.GetDirectories(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs");
        foreach (var di in dirInfo)
        {
            var name = Path.GetFileName(di);

            if (String.IsNullOrEmpty(name) || name.StartsWith("$"))
            {
                // Folders whose name starts with "$" are skipped and never offered as terminals.
                continue; // ignore $ directories
            }

            var hba = new HouseBaseAccess(di);
            var desc = hba.ReadText("Description", String.Empty);

            if (String.IsNullOrEmpty(desc))
            {
                desc = name;
            }

            var item = new ListItem(desc, name.ToLower());
            ListBoxPanel.Items.Add(item);
        }

        // The active terminal is compared in lower case, matching the lower-cased item values.
        ListBoxPanel.SelectedValue = visi2Helper.Panel.ToLower();

        // If nothing is selected, the first folder is used. Otherwise the selected item's text
        // gets the current-panel label appended in parentheses.
        if (String.IsNullOrEmpty(ListBoxPanel.SelectedValue))
        {
            ListBoxPanel.SelectedIndex = 0;
        }
        else
        {
            ListBoxPanel.SelectedItem.Text += " (" + Resources.Resource.CONFIG_PANEL_CURRENT_PANEL + ")";
        }

        // Without this right the list stays on the preselected terminal.
        // ListBoxPanel_SelectedIndexChanged checks the same right.
        if (!SecurityHelper.HasRight("MMI_Edit_Foreign"))
        {
            ListBoxPanel.Enabled = false;
        }

        if (!SecurityHelper.HasRight("MMI_Select_Foreign"))
        {
            ButtonSelectPanel.Visible = false;
        }

        if (!SecurityHelper.HasRight("MMI_Delete"))
        {
            ButtonDeletePanel.Visible = false;
        }
    }

    /// <summary>
    /// Entry 0 means "no side panel" and has value "0". The save code derives SidePanelEnabled from
    /// SelectedIndex &gt; 0, so this entry must stay first. The remaining values are panel entry
    /// names.
    /// </summary>
    private void InitSidePanel()
    {
        ListBoxSidePanel.Items.Clear();
        ListBoxSidePanel.Items.Add(new ListItem("<" + Resources.Resource.CONFIG_PANEL_CHOICE_NO_SIDE_PANEL + ">", "0"));

        foreach (var pan in HBPanel.FindAll())
        {
            var item = new ListItem(pan.LocalizedDescription, pan.EntryName);
            ListBoxSidePanel.Items.Add(item);
        }
    }
    
    private void InitFixedView()
    {
        // Shows the scheme, host and port of the current request followed by /Visi2/PC.
        LabelFixedViewUrl.Text = Request.Url.GetLeftPart(UriPartial.Authority) + "/Visi2/PC";
        ListBoxFixedView.Items.Clear();
        // The first entry has an empty value, which the save code treats as "no fixed view" and
        // stores both FixedPanel and FixedMap as empty.
        ListBoxFixedView.Items.Add(new ListItem("<" + Resources.Resource.CONFIG_PANEL_CHOICE_NO_FIXED_VIEW + ">", String.Empty));

        foreach (var pan in HBPanel.FindAll())
        {
            var desc = Resources.Resource.PANELS + " -> " + pan.LocalizedDescription;
            // Values are full node paths, not names. The save code turns them back into an entry
            // name and uses the parent node's name to tell maps from panels.
            var item = new ListItem(desc, pan.HouseBasePath);
            ListBoxFixedView.Items.Add(item);
        }

        foreach (var map in HBMap.FindAll())
        {
            var desc = Resources.Resource.TAB_MAP + " -> " + map.LocalizedDescription;
            var item = new ListItem(desc, map.HouseBasePath);
            ListBoxFixedView.Items.Add(item);
        }
    }

    private void InitTopoDisplayMode()
    {
        ListBoxTopoDisplayMode.Items.Clear();
        ListBoxTopoDisplayMode.Items.Add(new ListItem(Resources.Resource.CHOICE_NORMAL, "Normal"));
        ListBoxTopoDisplayMode.Items.Add(new ListItem(Resources.Resource.CONFIG_PANEL_CHOICE_WITH_POSITION_DATA, "Positions"));
        // The stored strings are "Normal" or "Positions". This read depends on the terminal
        // already chosen by InitPanel.
        ListBoxTopoDisplayMode.SelectedValue = GetParamViewParameter("TopoDisplayMode", "Normal");
    }

    private void InitTopoZoomMode()
    {
        ListBoxZoomMode.Items.Clear();
        ListBoxZoomMode.Items.Add(new ListItem(Resources.Resource.CONFIG_PANEL_CHOICE_ZOOM_ENABLED_DISABLED, "Switchable"));
        ListBoxZoomMode.Items.Add(new ListItem(Resources.Resource.CONFIG_PANEL_CHOICE_ZOOM_ENABLED, "True"));
        ListBoxZoomMode.Items.Add(new ListItem(Resources.Resource.CONFIG_PANEL_CHOICE_ZOOM_DISABLED, "False"));
        // The stored strings are "Switchable", "True" or "False"; "Switchable" is used when
        // nothing is stored.
        ListBoxZoomMode.SelectedValue = GetParamViewParameter("TopoZoomMode", "Switchable");
    }

    private void InitLanguage(Visi2Helper visi2Helper)
    {
        ListBoxLanguage.Items.Clear();

        foreach (var lang in HBLanguage.FindAll())
        {
            // Values are two-letter language codes, the same form stored under ActualLanguage.
            ListBoxLanguage.Items.Add(new ListItem(lang.DisplayName, lang.TwoLetterLanguage));
        }

        // PanelChanged later replaces this selection with the terminal's stored ActualLanguage,
        // which defaults to "DE".
        ListBoxLanguage.SelectedValue = visi2Helper.ActualLanguage;
    }
    
    /// <summary>
    /// Aktion: Zuruecksetzen.
    /// </summary>
    protected void ButtonResetClicked(object sender, EventArgs e)
    {
        // Reselects the active terminal and reloads its stored values, discarding unsaved edits.
        // Only the terminal list is rebuilt here, plus the fixed-view list inside PanelChanged.
        InitPanel(visi2Helper);
        PanelChanged();
    }

    /// <summary>
    /// Aktion: Speichern.
    /// </summary>
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        // The right is checked on the server as well as by hiding the button.
        if (!SecurityHelper.HasRight("MMI_Edit"))
        {
            return;
        }

        SaveParametersWithoutWallpaper();
        // After writing, the whole top window reloads so the changed settings take effect.
        RegisterScriptToReloadPage();
    }

    protected void SaveParametersWithoutWallpaper()
    {
        // The terminal written to is the one selected in the posted list.
        var panelName = ListBoxPanel.SelectedItem.Value;

        // Nothing is written while IsPdaMode holds "1".
        if (IsPdaMode.Value == "0")
        {
            // Scrolling list encoding: "0" stores bars and buttons both enabled, "1" bars only,
            // "2" buttons only. PanelChanged decodes the same scheme.
            SaveParamViewParameter("ScrollBarsEnabled",       ListBoxScrolling.SelectedValue == "0" || ListBoxScrolling.SelectedValue == "1" ? "true" : "false");

            var scrollBarColor = TextBoxScrollbarColor.Text;

            // The comparison uses ToUpper, so "ffffff" is also replaced. Only this exact
            // six-character form is matched.
            if (TextBoxScrollbarColor.Text.ToUpper() == "FFFFFF") // weisse Schrift auf weissem Hintergrund ist schlecht  
            {
                scrollBarColor = "000000";
            }

            SaveParamViewParameter("ScrollBarsColor",         scrollBarColor);
            SaveParamViewParameter("ScrollButtonsEnabled",    ListBoxScrolling.SelectedValue == "0" || ListBoxScrolling.SelectedValue == "2" ? "true" : "false");
            SaveParamViewParameter("ScrollButtonsScrolling",  TextBoxScrollbuttonsScrolling.Text);
            SaveParamViewParameter("IsSimpleTouchPanel",      CheckBoxIsSimpleTouchpanel.Checked.ToString());
            SaveParamViewParameter("ClockDateFormat",         ListBoxClockDateFormat.SelectedValue);
            SaveParamViewParameter("ClockTimeFormat",         ListBoxClockTimeFormat.SelectedValue);

            if (IsAdvancedMode)
            {
                var hbAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + panelName);
                // Written on the terminal's root node, which is where GetDescription and InitPanel
                // read it.
                hbAccess.WriteText("Description", TextBoxDescription.Text);

                SaveParamViewParameter("ActualLanguage",          ListBoxLanguage.SelectedValue);
                SaveParamViewParameter("PanelGridSizeMove",       TextBoxGridSizeMove.Text);
                SaveParamViewParameter("PanelGridSizeResize",     TextBoxGridSizeResize.Text);
                // Both values are cleared first so that at most one of them is set afterwards. For
                // example, choosing a map node whose parent is named "Maps" stores its entry name
                // in FixedMap and leaves FixedPanel empty.
                SaveParamViewParameter("FixedPanel",              String.Empty);
                SaveParamViewParameter("FixedMap",                String.Empty);
                if (!String.IsNullOrEmpty(ListBoxFixedView.SelectedValue))
                {
                    var hbn = new HBNode(ListBoxFixedView.SelectedValue);

                    if (hbn.ParentNode.EntryName.ToLower() == "maps")
                    {
                        SaveParamViewParameter("FixedMap",    hbn.EntryName);
                    }
                    else
                    {
                        SaveParamViewParameter("FixedPanel",  hbn.EntryName);
                    }
                }
                // With index 0 this stores "False" and SidePanel becomes "0".
                SaveParamViewParameter("SidePanelEnabled",        (ListBoxSidePanel.SelectedIndex > 0).ToString());
                SaveParamViewParameter("SidePanel",               ListBoxSidePanel.SelectedValue);
                SaveParamViewParameter("SidePanelMinSize",        TextBoxSidePanelMinSize.Text);
                SaveParamViewParameter("SidePanelMaxSize",        TextBoxSidePanelMaxSize.Text);
                SaveParamViewParameter("MediaMaxEntries",         TextBoxMediaMaxEntries.Text);
                SaveParamViewParameter("TopoDisplayMode",         ListBoxTopoDisplayMode.SelectedValue);
                SaveParamViewParameter("TopoZoomMode",            ListBoxZoomMode.SelectedValue);
                SaveParamViewParameter("TopoFlipHorizontal",      CheckBoxFlipHorizontal.Checked.ToString());
                SaveParamViewParameter("TopoFlipVertical",        CheckBoxFlipVertical.Checked.ToString());
                SaveParamViewParameter("BackgroundNoGrid",        CheckBoxBackgroundHideGrid.Checked.ToString());
              
                SaveParamMainPanelControl("URL1",                 TextBoxUrl1.Text);
                SaveParamMainPanelControl("URL2",                 TextBoxUrl2.Text);
                SaveParamMainPanelControl("URL3",                 TextBoxUrl3.Text);
                SaveParamMainPanelControl("URL4",                 TextBoxUrl4.Text);
                SaveParamMainPanelControl("URL5",                 TextBoxUrl5.Text);
                SaveParamMainPanelControl("URL6",                 TextBoxUrl6.Text);
                SaveParamMainPanelControl("URL7",                 TextBoxUrl7.Text);
                SaveParamMainPanelControl("URL8",                 TextBoxUrl8.Text);
                SaveParamMainPanelControl("URL9",                 TextBoxUrl9.Text);

                SaveParamMainPanelControl("AutoBoot",             ListBoxAutoBoot.SelectedValue);
                // Builds one digit per checked day, from Sunday as 0 to Saturday as 6. For
                // example, Monday plus Friday gives "15", and no day gives an empty string.
                // PanelChanged reads it back with Contains on each digit.
                var days = String.Empty;
                if (CheckBoxAutoBootSunday.Checked)    days += "0";
                if (CheckBoxAutoBootMonday.Checked)    days += "1";
                if (CheckBoxAutoBootTuesday.Checked)   days += "2";
                if (CheckBoxAutoBootWednesday.Checked) days += "3";
                if (CheckBoxAutoBootThursday.Checked)  days += "4";
                if (CheckBoxAutoBootFriday.Checked)    days += "5";
                if (CheckBoxAutoBootSaturday.Checked)  days += "6";
                SaveParamMainPanelControl("AutoBootDays",         days);
                SaveParamMainPanelControl("AutoBootHour",         TextBoxAutoBootHour.Text);
                SaveParamMainPanelControl("AutoBootMaxMemo",      TextBoxAutoBootMaxMemo.Text);
                SaveParamMainPanelControl("AutoBootMaxCpu",       TextBoxAutoBootMaxCpu.Text);

                SaveParamMainPanelControl("PhoneDomain",          TextBoxPhoneDomain.Text);
                SaveParamMainPanelControl("PhoneNumber",          TextBoxPhoneNumber.Text);
                SaveParamMainPanelControl("PhoneUser",            TextBoxPhoneUser.Text);
                SaveParamMainPanelControl("PhonePassword",        TextBoxPhonePassword.Text);

                // Stores the selected list values. PanelChanged reads them back by position, with
                // index 0 meaning enabled.
                SaveParamFeatures("Map",                          ListBoxFeatureMap.SelectedValue);
                SaveParamFeatures("Assistants",                   ListBoxFeatureAssitants.SelectedValue);
                SaveParamFeatures("Energy",                       ListBoxFeatureEnergy.SelectedValue);
                SaveParamFeatures("Panels",                       ListBoxFeaturePanels.SelectedValue);
                SaveParamFeatures("MediaAudio",                   ListBoxFeatureMediaAudio.SelectedValue);
                SaveParamFeatures("MediaVideo",                   ListBoxFeatureMediaVideo.SelectedValue);
                SaveParamFeatures("Information",                  ListBoxFeatureInformation.SelectedValue);
                SaveParamFeatures("Service",                      ListBoxFeatureService.SelectedValue);

                if (SecurityHelper.HasRight("MMI_Edit_UserLevel"))
                {
                    // For a list control, Text returns the selected value.
                    SaveParamSecurity("UserLevel_From",            ListBoxSecurityFromLevel.Text);
                    SaveParamSecurity("UserLevel_To",              ListBoxSecurityToLevel.Text);
                }
            }
        }
    }

    /// <summary>
    /// Loads every stored setting of the selected terminal into the controls, using the default
    /// given to each read when nothing is stored. It opens the store once per value and reads the
    /// description three times.
    /// </summary>
    protected void PanelChanged()
    {
        TextBoxDescription.Text = GetDescription();

        // Advanced mode uses the terminal-settings title, otherwise the GUI-settings title. Both
        // are filled with the description.
        if (IsAdvancedMode)
        {
            Titel.Text = String.Format(Resources.Resource.CONFIG_PANEL_TERMINAL_SETTINGS_TITLE, GetDescription());
        }
        else
        {
            Titel.Text = String.Format(Resources.Resource.CONFIG_PANEL_GUI_SETTINGS_TITLE, GetDescription());
        }

        // The folder name is appended whenever it differs from the description, including by case
        // or when the description is empty. For example, a description "Hall" with folder "hall"
        // gets " (hall)" added.
        if (GetDescription() != ListBoxPanel.SelectedItem.Value)
        {
            Titel.Text += " (" + ListBoxPanel.SelectedItem.Value + ")";
        }

        // The fixed-view list is rebuilt so that a selection or inserted entry left from the
        // previous terminal does not carry over. FixedPanel takes precedence over FixedMap; the
        // node path is rebuilt from the stored entry name under Panels\PC_Web or Maps.
        InitFixedView();
        var enabled = false;
        var fixedPanel = GetParamViewParameter("FixedPanel", String.Empty);
        var fixedMap = GetParamViewParameter("FixedMap", String.Empty);
        if (!String.IsNullOrEmpty(fixedPanel))
        {
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxFixedView, Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_Web", fixedPanel));
        }
        else if (!String.IsNullOrEmpty(fixedMap))
        {
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxFixedView, Path.Combine(Visi2Helper.HouseBasePath, "Maps", fixedMap));
        }
        // If the stored flag cannot be parsed, the side-panel selection is left as it is. If it is
        // enabled but names a panel that is not in the list, "none" is selected.
        if (Boolean.TryParse(GetParamViewParameter("SidePanelEnabled", "False"), out enabled))
        {
            if (enabled && ListBoxSidePanel.Items.FindByValue(GetParamViewParameter("SidePanel", String.Empty)) != null)
            {
                ListBoxSidePanel.SelectedValue = GetParamViewParameter("SidePanel", String.Empty);
            }
            else
            {
                ListBoxSidePanel.SelectedIndex = 0;
            }
        }

        TextBoxSidePanelMinSize.Text = GetParamViewParameter("SidePanelMinSize", "80");
        TextBoxSidePanelMaxSize.Text = GetParamViewParameter("SidePanelMaxSize", "300");
        TextBoxGridSizeMove.Text     = GetParamViewParameter("PanelGridSizeMove", "5");
        TextBoxGridSizeResize.Text   = GetParamViewParameter("PanelGridSizeResize", "5");

        // Decodes the scrolling scheme. Buttons disabled gives "1"; otherwise bars disabled gives
        // "2"; anything else stays "0".
        ListBoxScrolling.SelectedValue = "0";
        if (Boolean.TryParse(GetParamViewParameter("ScrollButtonsEnabled", "True"), out enabled) && !enabled)
        {
            ListBoxScrolling.SelectedValue = "1";
        }
        else if (Boolean.TryParse(GetParamViewParameter("ScrollBarsEnabled", "False"), out enabled) && !enabled)
        {
            ListBoxScrolling.SelectedValue = "2";
        }

        TextBoxScrollbarColor.Text   = GetParamViewParameter("ScrollBarsColor", "000000");
        TextBoxScrollbuttonsScrolling.Text = GetParamViewParameter("ScrollButtonsScrolling", "500");
        // Here and in the checkbox reads below, an unparsable stored value leaves the checkbox
        // unchanged.
        if (Boolean.TryParse(GetParamViewParameter("IsSimpleTouchPanel", "False"), out enabled))
        {
            CheckBoxIsSimpleTouchpanel.Checked = enabled;
        }
        TextBoxMediaMaxEntries.Text   = GetParamViewParameter("MediaMaxEntries", "60");

        ListBoxLanguage.SelectedValue = GetParamViewParameter("ActualLanguage", "DE");
        ListBoxTopoDisplayMode.SelectedValue = GetParamViewParameter("TopoDisplayMode", "Normal");
        if (Boolean.TryParse(GetParamViewParameter("TopoFlipHorizontal", "False"), out enabled))
        {
            CheckBoxFlipHorizontal.Checked = enabled;
        }
        if (Boolean.TryParse(GetParamViewParameter("TopoFlipVertical", "False"), out enabled))
        {
            CheckBoxFlipVertical.Checked = enabled;
        }
        if (Boolean.TryParse(GetParamViewParameter("BackgroundNoGrid", "False"), out enabled))
        {
            CheckBoxBackgroundHideGrid.Checked = enabled;
        }
        ListBoxClockDateFormat.SelectedValue = GetParamViewParameter("ClockDateFormat", @"dddd, d. mmmm yyyy");
        ListBoxClockTimeFormat.SelectedValue = GetParamViewParameter("ClockTimeFormat", "HH:MM:ss");

        TextBoxUrl1.Text = GetParamMainPanelControl("URL1", String.Empty);
        TextBoxUrl2.Text = GetParamMainPanelControl("URL2", String.Empty);
        TextBoxUrl3.Text = GetParamMainPanelControl("URL3", String.Empty);
        TextBoxUrl4.Text = GetParamMainPanelControl("URL4", String.Empty);
        TextBoxUrl5.Text = GetParamMainPanelControl("URL5", String.Empty);
        TextBoxUrl6.Text = GetParamMainPanelControl("URL6", String.Empty);
        TextBoxUrl7.Text = GetParamMainPanelControl("URL7", String.Empty);
        TextBoxUrl8.Text = GetParamMainPanelControl("URL8", String.Empty);
        TextBoxUrl9.Text = GetParamMainPanelControl("URL9", String.Empty);

        var enaAutoBoot = false;
        Boolean.TryParse(GetParamMainPanelControl("AutoBoot", "false"), out enaAutoBoot);
        // A failed parse leaves the value false, giving index 1. Index 0 stands for enabled, so
        // the item order in the markup must match.
        ListBoxAutoBoot.SelectedIndex = enaAutoBoot ? 0 : 1;
        var enaAutoBootDays = GetParamMainPanelControl("AutoBootDays", String.Empty);
        CheckBoxAutoBootSunday.Checked     = enaAutoBootDays.Contains("0");
        CheckBoxAutoBootMonday.Checked     = enaAutoBootDays.Contains("1");
        CheckBoxAutoBootTuesday.Checked    = enaAutoBootDays.Contains("2");
        CheckBoxAutoBootWednesday.Checked  = enaAutoBootDays.Contains("3");
        CheckBoxAutoBootThursday.Checked   = enaAutoBootDays.Contains("4");
        CheckBoxAutoBootFriday.Checked     = enaAutoBootDays.Contains("5");
        CheckBoxAutoBootSaturday.Checked   = enaAutoBootDays.Contains("6");
        TextBoxAutoBootHour.Text           = GetParamMainPanelControl("AutoBootHour", "5");
        TextBoxAutoBootMaxMemo.Text        = GetParamMainPanelControl("AutoBootMaxMemo", "3000");
        TextBoxAutoBootMaxCpu.Text         = GetParamMainPanelControl("AutoBootMaxCpu", "90");

        TextBoxPhoneDomain.Text = GetParamMainPanelControl("PhoneDomain", String.Empty);
        TextBoxPhoneNumber.Text = GetParamMainPanelControl("PhoneNumber", String.Empty);
        TextBoxPhoneUser.Text = GetParamMainPanelControl("PhoneUser", String.Empty);
        TextBoxPhonePassword.Text = GetParamMainPanelControl("PhonePassword", String.Empty);

        var enaFeature = false;
        // The feature lists use the same rule as AutoBoot: true selects index 0, anything else
        // index 1.
        Boolean.TryParse(GetParamFeatures("Map", "false"), out enaFeature);
        ListBoxFeatureMap.SelectedIndex = enaFeature ? 0 : 1;
        Boolean.TryParse(GetParamFeatures("Assistants", "false"), out enaFeature);
        ListBoxFeatureAssitants.SelectedIndex = enaFeature ? 0 : 1;
        Boolean.TryParse(GetParamFeatures("Energy", "false"), out enaFeature);
        ListBoxFeatureEnergy.SelectedIndex = enaFeature ? 0 : 1;
        Boolean.TryParse(GetParamFeatures("Panels", "false"), out enaFeature);
        ListBoxFeaturePanels.SelectedIndex = enaFeature ? 0 : 1;
        Boolean.TryParse(GetParamFeatures("MediaAudio", "false"), out enaFeature);
        ListBoxFeatureMediaAudio.SelectedIndex = enaFeature ? 0 : 1;
        Boolean.TryParse(GetParamFeatures("MediaVideo", "false"), out enaFeature);
        ListBoxFeatureMediaVideo.SelectedIndex = enaFeature ? 0 : 1;
        Boolean.TryParse(GetParamFeatures("Information", "false"), out enaFeature);
        ListBoxFeatureInformation.SelectedIndex = enaFeature ? 0 : 1;
        Boolean.TryParse(GetParamFeatures("Service", "false"), out enaFeature);
        ListBoxFeatureService.SelectedIndex = enaFeature ? 0 : 1;

        ListBoxSecurityFromLevel.SelectedValue = GetParamSecurity("UserLevel_From", "0");
        ListBoxSecurityToLevel.SelectedValue = GetParamSecurity("UserLevel_To", "9");
        // ActUserLevel is only displayed here and is never written by this page.
        LiteralActUserLevel.Text = GetParamSecurity("ActUserLevel", "0");
    }

    /// <summary>
    /// Same as the two-argument overload, with an empty string as the default.
    /// </summary>
    protected String GetParamViewParameter(String param)
    {
        return GetParamViewParameter(param, String.Empty);
    }
    
    /// <summary>
    /// This read helper and the ones below each open a new HouseBaseAccess on a sub-node of the
    /// selected terminal: ViewParameter, Security, Client\PanelControl\MainPanel or Features.
    /// Nothing is cached; every call goes to the store.
    /// </summary>
    protected String GetParamViewParameter(String param, String def)
    {
        var panelName = ListBoxPanel.SelectedItem.Value;
        var hbAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + panelName + "\\ViewParameter");
        return hbAccess.ReadText(param, def);
    }

    protected String GetParamSecurity(String param, String def)
    {
        var panelName = ListBoxPanel.SelectedItem.Value;
        var hbAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + panelName + "\\Security");
        return hbAccess.ReadText(param, def);
    }

    protected String GetParamMainPanelControl(String param, String def)
    {
        var panelName = ListBoxPanel.SelectedItem.Value;
        var hbAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + panelName + "\\Client\\PanelControl\\MainPanel");
        return hbAccess.ReadText(param, def);
    }

    protected String GetParamFeatures(String param, String def)
    {
        var panelName = ListBoxPanel.SelectedItem.Value;
        var hbAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + panelName + "\\Features");
        return hbAccess.ReadText(param, def);
    }

    /// <summary>
    /// Reads the root-node Description with an empty default. Unlike InitPanel, it does not fall
    /// back to the folder name.
    /// </summary>
    protected String GetDescription()
    {
        var panelName = ListBoxPanel.SelectedItem.Value;
        var hbAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + panelName);
        return hbAccess.ReadText("Description", String.Empty);
    }

    /// <summary>
    /// The save helpers mirror the read helpers node for node, so a value saved under one sub-node
    /// is read back from the same one.
    /// </summary>
    protected void SaveParamViewParameter(String param, String value)
    {
        var panelName = ListBoxPanel.SelectedItem.Value;
        var hbAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + panelName + "\\ViewParameter");
        hbAccess.WriteText(param, value);
    }

    protected void SaveParamMainPanelControl(String param, String value)
    {
        var panelName = ListBoxPanel.SelectedItem.Value;
        var hbAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + panelName + "\\Client\\PanelControl\\MainPanel");
        hbAccess.WriteText(param, value);
    }

    protected void SaveParamFeatures(String param, String value)
    {
        var panelName = ListBoxPanel.SelectedItem.Value;
        var hbAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + panelName + "\\Features");
        hbAccess.WriteText(param, value);
    }

    protected void SaveParamSecurity(String param, String value)
    {
        var panelName = ListBoxPanel.SelectedItem.Value;
        var hbAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + panelName + "\\Security");
        hbAccess.WriteText(param, value);
    }

    /// <summary>
    /// Rereads all values for the newly chosen terminal. It checks the same right that enables the
    /// list.
    /// </summary>
    protected void ListBoxPanel_SelectedIndexChanged(object sender, EventArgs e)
    {
        if (!SecurityHelper.HasRight("MMI_Edit_Foreign"))
        {
            return;
        }

        PanelChanged();
    }

    protected void ButtonSelectPanelClicked(object sender, EventArgs e)
    {
        if (!SecurityHelper.HasRight("MMI_Select_Foreign"))
        {
            return;
        }

        // Makes the selected terminal the active one through the response, then reloads the top
        // window.
        visi2Helper.SetActualPanel(Response, ListBoxPanel.SelectedValue);
        RegisterScriptToReloadPage();
    }

    protected void ButtonDeletePanelClicked(object sender, EventArgs e)
    {
        if (!SecurityHelper.HasRight("MMI_Delete"))
        {
            return;
        }

        // The active terminal and the folder "_default" cannot be deleted; both comparisons are
        // done in lower case. Any other folder is removed together with its contents, and
        // Initialize rebuilds the lists, reselecting the active terminal.
        if (ListBoxPanel.SelectedValue == visi2Helper.Panel.ToLower())
        {
            ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_PANEL_MSG_ERROR_PANEL_CANNOT_BE_DELETED) + "');", true);
        }
        else if (ListBoxPanel.SelectedValue.ToLower() == "_default")
        {
            ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_PANEL_MSG_ERROR_DEFAULT_PANEL_CANNOT_BE_DELETED) + "');", true);
        }
        else
        {
            IOAccess.DirectoryDelete(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + ListBoxPanel.SelectedValue, true);
            Initialize();
        }
    }

    /// <summary>
    /// Navigates the top window rather than this frame: to "~/mobile" when IsPdaMode holds "1", and
    /// to the application root otherwise.
    /// </summary>
    private void RegisterScriptToReloadPage()
    {
        var mobileUrlExtension = Page.ResolveUrl("~/mobile");

        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, "top.location.href = '" + (IsPdaMode.Value == "1" ? mobileUrlExtension : Page.ResolveUrl("~")) + "';", true);
    }
}
