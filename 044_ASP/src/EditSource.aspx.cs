/*
 * Backs an admin page that edits one video or audio source entry, stored under a house-base folder
 * that the Section and Location query values pick. Each request Page_Load checks the right,
 * rejects ".." path segments, opens that entry, rebuilds both panel list boxes and the symbol
 * list, and fills the controls from stored values only on the first visit. Save writes the
 * controls back and redirects to the list page, while Back redirects without writing. The
 * Prev/Next buttons step CurrentSymbol through the symbol list with wraparound, and LoadSymbols
 * shows the current, previous and next pictures.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using System.IO;
using System.Collections;

public partial class Panels_Computer_Video_EditSource : Visi2PageBase
{
    /// <summary>
    /// Used only to localize panel captions in fillListBox.
    /// </summary>
    private Visi2Helper _Helper;
    /// <summary>
    /// The entry being edited; every ReadText in initValues and every WriteText in
    /// ButtonSaveClicked goes through it.
    /// </summary>
    private HouseBaseAccess hb;
    /// <summary>
    /// Full file paths of the "Menu_*.bmp" symbols, rebuilt on every request because fields do not
    /// survive a postback.
    /// </summary>
    private ArrayList allAvailableSymbols;

    #region PageEvents

    protected void Page_Load(object sender, EventArgs e)
    {
        // The right check comes before any query-string value is read or used in a path.
        SecurityHelper.CheckRight(Right.xr_HouseAdmin, null);
        Visi2Helper.SetLastAccessed(Page, Session);

        _Helper = new Visi2Helper(Request);

        // Retrieve Section/Location parameters
        string section = Request.QueryString["Section"];
        string location = Request.QueryString["Location"];
        // Either value being null or empty passes this check; only ".." segments are rejected.
        if (!IsPlainPathPart(section) || !IsPlainPathPart(location))
        {
            throw new System.Web.HttpException(400, "Invalid Section or Location.");
        }
        // For example Section "Video" and Location "Cam1" give HouseBasePath\Video\Cam1.
        string hBasePath = Visi2Helper.HouseBasePath + "\\" + section + "\\" + location;

        // Set up the HouseBaseAccess object
        hb = new HouseBaseAccess(hBasePath);

        // Hide specific HTML tag for audio source
        if (location.ToLower() == "audio")
        {
            // Hiding is decided from Location here, whereas ButtonSaveClicked tests Section before
            // writing the matching values.
            tr_desc.Attributes["style"] = "display:none";
            tr_allowed_mmis.Attributes["style"] = "display:none";
            tr_deactivate.Attributes["style"] = "display:none";
            tr_forbidden_mmis.Attributes["style"] = "display:none";
            tr_panel.Attributes["style"] = "display:none";
            tr_symbol.Attributes["style"] = "display:none";
        }

        // fill the list box with the panels for the panel display.
        fillListBox(ListBoxPanel);

        // fill the list box with the panels for the PDA display.
        fillListBox(ListBoxPanelPDA);

        // fill the list of available symbols from local default images directory
        fillAvailableSymbols();

        // If this is the first visit to the page, populate the controls
        if (!IsPostBack)
            initValues();
    }

    /// <summary>
    /// Splits on both separators and fails if any trimmed segment is exactly "..": "Video/../x"
    /// gives false, while "a..b" and " .. " give false and true respectively only in the segment
    /// sense, so "a..b" passes.
    /// </summary>
    private static bool IsPlainPathPart(string part)
    {
        if (string.IsNullOrEmpty(part))
            return true;
        foreach (string segment in part.Split('\\', '/'))
        {
            if (segment.Trim() == "..")
                return false;
        }
        return true;
    }

    /// <summary>
    /// Must run after fillListBox and fillAvailableSymbols, because it selects list items by value
    /// and reads allAvailableSymbols.
    /// </summary>
    private void initValues()
    {
        TextBoxSourceName.Text = Request.QueryString["MMI"];

        TextBoxDescription.Text = hb.ReadText("Description", string.Empty);

        bool co = false;
        // If the stored text does not parse as a bool, the checkbox keeps its markup default.
        if (bool.TryParse(hb.ReadText("Disabled", "false"), out co))
        {
            CheckBoxDisabled.Checked = co;
        }
        TextBoxAllowedMMIs.Text = hb.ReadText("AllowedMMIs", string.Empty);
        TextBoxForbiddenMMIs.Text = hb.ReadText("ForbiddenMMIs", string.Empty);
        TextBoxMixerMixers.Text = hb.ReadText("MixerMixers", string.Empty);
        TextBoxMixerSwitch.Text = hb.ReadText("MixerSwitch", string.Empty);

        string selectPanel = hb.ReadText("ShowOnPanel", string.Empty);
        // A stored panel that is no longer in the list is ignored, leaving the blank first item
        // selected.
        if (!string.IsNullOrEmpty(selectPanel) && ListBoxPanel.Items.FindByValue(selectPanel) != null)
        {
            ListBoxPanel.SelectedValue = ListBoxPanel.Items.FindByValue(selectPanel).Value;
        }
        string selectPanelPDA = hb.ReadText("ShowOnPanelPDA", string.Empty);
        if (!string.IsNullOrEmpty(selectPanelPDA) && ListBoxPanelPDA.Items.FindByValue(selectPanelPDA) != null)
        {
            ListBoxPanelPDA.SelectedValue = ListBoxPanelPDA.Items.FindByValue(selectPanelPDA).Value;
        }
        TextBoxPanelP1.Text = hb.ReadText("P1Caption", string.Empty);
        TextBoxPanelP2.Text = hb.ReadText("P2Caption", string.Empty);
        TextBoxPanelP3.Text = hb.ReadText("P3Caption", string.Empty);
        TextBoxPanelP4.Text = hb.ReadText("P4Caption", string.Empty);
        TextBoxPanelP5.Text = hb.ReadText("P5Caption", string.Empty);
        TextBoxPanelP6.Text = hb.ReadText("P6Caption", string.Empty);
        TextBoxPanelP7.Text = hb.ReadText("P7Caption", string.Empty);
        TextBoxPanelP8.Text = hb.ReadText("P8Caption", string.Empty);
        TextBoxPanelP9.Text = hb.ReadText("P9Caption", string.Empty);

        TextBoxSelectorText.Text = hb.ReadText("SelectorText", string.Empty);
        // The stored value is the bare symbol name, so "TV" becomes CurrentSymbol "Menu_TV.bmp";
        // ButtonSaveClicked strips it back.
        string selPic = hb.ReadText("SelectorPic", string.Empty);
        if (!string.IsNullOrEmpty(selPic))
        {
            CheckBoxSelectorPic.Checked = true;
            CurrentSymbol.Value = "Menu_" + selPic + ".bmp";
        }
        else
        {
            ImageSymbol.ImageUrl = Visi2Helper.BestPicPath + "/" + (string)allAvailableSymbols[0];
        }
        // LoadSymbols first clears ImageSymbol.ImageUrl and then sets it from CurrentSymbol,
        // falling back to the first symbol.
        LoadSymbols();

        Prg_Select.Text = hb.ReadText("Prg_Select", string.Empty);
    }

    /// <summary>
    /// Füllt eine ListBox mit den Namen der Panels, die das Control haben.
    /// </summary>
    /// <param name="listBox">Die zu füllende ListBox</param>
    private void fillListBox(ListBox listBox)
    {
        // Save selected value to restore later.
        string selectedValue = listBox.SelectedValue;

        // The selection is read before Clear because clearing drops it; on a postback this keeps
        // the posted choice.
        listBox.Items.Clear();
        // The blank item at index 0 means "no panel", and ButtonSaveClicked writes an empty string
        // when it is selected.
        listBox.Items.Add("");
        // Get all panels and fill the list with panel names (LOCATION).
        // If a panel has a localized name, we use that and the name in the add-on "(PanelName)".
        foreach (HouseBaseAccess hb in Visi2Helper.GetSortedPanels())
        {
            // Inside this loop hb is the panel entry from GetSortedPanels, not the page's hb
            // field.
            string panelName = hb.ReadText("STCaption", string.Empty);
            panelName = _Helper.GetLocalizedText(panelName);
            string panelText = hb.EntryName;
            if (!string.IsNullOrEmpty(panelName))
            {
                panelText = panelText + " (" + panelName + ")";
            }
            // Text such as "Panel1 (Living room)" is shown, but the value is always the bare
            // EntryName, which is what gets stored.
            listBox.Items.Add(new System.Web.UI.WebControls.ListItem(panelText, hb.EntryName));
        }
        // Restore selected value.
        if (!string.IsNullOrEmpty(selectedValue) && listBox.Items.FindByValue(selectedValue) != null)
        {
            listBox.SelectedValue = listBox.Items.FindByValue(selectedValue).Value;
        }
    }

    #endregion


    #region ButtonEvents

    /// <summary>
    /// Cancels any changes by returning to the MMI list page
    /// </summary>
    protected void ButtonBackClicked(object sender, EventArgs e)
    {
        Response.Redirect("/Panels/Computer/Video/Video.aspx?Section=" + Request.QueryString["Section"]);
    }

    /// <summary>
    /// Update the MMI and its properties, then return to the MMI list page
    /// </summary>
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        // Returning here leaves the page displayed with the validation row visible.
        if (!CheckValidation())
            return;

        // The mixer and Prg_Select values are written for every section, including audio.
        hb.WriteText("MixerMixers", TextBoxMixerMixers.Text);
        hb.WriteText("MixerSwitch", TextBoxMixerSwitch.Text);
        hb.WriteText("Prg_Select", Prg_Select.Text);

        // Write common values back to the MMI
        if (Request.QueryString["Section"].ToLower() != "audio")
        {
            hb.WriteText("Description", TextBoxDescription.Text);
            hb.WriteText("Disabled", CheckBoxDisabled.Checked.ToString());
            hb.WriteText("AllowedMMIs", TextBoxAllowedMMIs.Text);
            hb.WriteText("ForbiddenMMIs", TextBoxForbiddenMMIs.Text);
            // SelectedIndex 0 is the blank item, so no panel is stored as an empty string.
            hb.WriteText("ShowOnPanel", ListBoxPanel.SelectedIndex > 0 ? ListBoxPanel.SelectedValue : string.Empty);
            hb.WriteText("ShowOnPanelPDA", ListBoxPanelPDA.SelectedIndex > 0 ? ListBoxPanelPDA.SelectedValue : string.Empty);
            hb.WriteText("P1Caption", TextBoxPanelP1.Text);
            hb.WriteText("P2Caption", TextBoxPanelP2.Text);
            hb.WriteText("P3Caption", TextBoxPanelP3.Text);
            hb.WriteText("P4Caption", TextBoxPanelP4.Text);
            hb.WriteText("P5Caption", TextBoxPanelP5.Text);
            hb.WriteText("P6Caption", TextBoxPanelP6.Text);
            hb.WriteText("P7Caption", TextBoxPanelP7.Text);
            hb.WriteText("P8Caption", TextBoxPanelP8.Text);
            hb.WriteText("P9Caption", TextBoxPanelP9.Text);
            hb.WriteText("SelectorText", TextBoxSelectorText.Text);
            string selPic = string.Empty;
            if (CheckBoxSelectorPic.Checked && !string.IsNullOrEmpty(CurrentSymbol.Value))
            {
                // "Menu_TV.bmp" becomes "Menu_TV" and then, after skipping the five characters of
                // "Menu_", "TV".
                selPic = Path.GetFileNameWithoutExtension(CurrentSymbol.Value).Substring("Menu_".Length);
            }
            hb.WriteText("SelectorPic", selPic);
        }

        // Go back to the list page
        Response.Redirect("/Panels/Computer/Video/Video.aspx?Section=" + Request.QueryString["Section"]);
    }

    #endregion

    // Validate some fields and mark invalid
    private bool CheckValidation()
    {
        // The message is cleared each time, so the row is hidden and the method returns true
        // unless text is added between these lines.
        LiteralValidation.Text = string.Empty;

        tr_validation.Attributes["style"] = string.IsNullOrEmpty(LiteralValidation.Text) ? "display:none" : "";

        return string.IsNullOrEmpty(LiteralValidation.Text);
    }

    /// <summary>
    /// Lädt die Liste der auf dem System vorhandenen Symbole für HID Menüs
    /// </summary>
    private void fillAvailableSymbols()
    {
        // Matching below is case-sensitive, so a file such as "menu_x.BMP" is not listed; order
        // follows Directory.GetFiles.
        allAvailableSymbols = new ArrayList();

        // Retrieve all "Menu_*.bmp" files from the picture directory
        string[] files = Directory.GetFiles(Server.MapPath(Visi2Helper.BestPicPath));
        foreach (string file in files)
        {
            string fileNameOnly = Path.GetFileName(file);
            // Only "Menu_*.bmp"
            if (!string.IsNullOrEmpty(fileNameOnly) && fileNameOnly.StartsWith("Menu_") && fileNameOnly.EndsWith(".bmp"))
            {
                // Full paths are kept, so later lookups compare with EndsWith against a bare file
                // name.
                allAvailableSymbols.Add(file);
            }

        }
    }

    /// <summary>
    /// Finds the entry whose path ends with CurrentSymbol and shows it with its neighbours,
    /// wrapping at both ends: with symbols A, B, C and current C (i = 2), previous is B and next is
    /// A.
    /// </summary>
    protected void LoadSymbols()
    {
        ImageSymbol.ImageUrl = string.Empty;
        for (int i = 0; i < allAvailableSymbols.Count; i++)
        {
            // The loop does not break, so if several paths end with the same text, the last match
            // is shown.
            if (!string.IsNullOrEmpty(CurrentSymbol.Value) && (((string)allAvailableSymbols[i]).EndsWith(CurrentSymbol.Value)))
            {
                ImageSymbol.ImageUrl = Visi2Helper.BestPicPath + "/" + Path.GetFileName((string)allAvailableSymbols[i]);
                // The tooltip is the bare symbol name, "Menu_TV.bmp" giving "TV".
                ImageSymbol.ToolTip = Path.GetFileNameWithoutExtension((string)allAvailableSymbols[i]).Substring("Menu_".Length);
                if (i > 0)
                {
                    ImageSymbolPrev.ImageUrl = Visi2Helper.BestPicPath + "/" + Path.GetFileName((string)allAvailableSymbols[i - 1]);
                }
                else
                {
                    ImageSymbolPrev.ImageUrl = Visi2Helper.BestPicPath + "/" + Path.GetFileName((string)allAvailableSymbols[allAvailableSymbols.Count - 1]);
                }
                if (i < allAvailableSymbols.Count - 1)
                {
                    ImageSymbolNext.ImageUrl = Visi2Helper.BestPicPath + "/" + Path.GetFileName((string)allAvailableSymbols[i + 1]);
                }
                else
                {
                    ImageSymbolNext.ImageUrl = Visi2Helper.BestPicPath + "/" + Path.GetFileName((string)allAvailableSymbols[0]);
                }
            }
        }

        // No match, or an empty CurrentSymbol, falls back to the first symbol and makes it
        // current; this needs at least one symbol in the list.
        if (string.IsNullOrEmpty(ImageSymbol.ImageUrl))
        {
            CurrentSymbol.Value = Path.GetFileName((string)allAvailableSymbols[0]);
            ImageSymbol.ImageUrl = Visi2Helper.BestPicPath + "/" + Path.GetFileName((string)allAvailableSymbols[0]);
            ImageSymbolPrev.ImageUrl = Visi2Helper.BestPicPath + "/" + Path.GetFileName((string)allAvailableSymbols[allAvailableSymbols.Count - 1]);
            // 1 % Count wraps the next index, so with a single symbol previous, current and next
            // are all that symbol.
            ImageSymbolNext.ImageUrl = Visi2Helper.BestPicPath + "/" + Path.GetFileName((string)allAvailableSymbols[1 % allAvailableSymbols.Count]);
        }
    }

    protected void ButtonPrevSymbolClicked(object sender, EventArgs e)
    {
        // Browsing symbols turns on the picture choice, so a later save stores the symbol shown.
        CheckBoxSelectorPic.Checked = true;
        for (int i = 0; i < allAvailableSymbols.Count; i++)
        {
            // An empty CurrentSymbol matches the first entry because every string ends with "", so
            // Prev then selects the last symbol.
            if (((string)allAvailableSymbols[i]).EndsWith(CurrentSymbol.Value))
            {
                if (i > 0) 
                {
                    CurrentSymbol.Value = Path.GetFileName((string)allAvailableSymbols[i - 1]);
                    break;
                }
                else
                {
                    CurrentSymbol.Value = Path.GetFileName((string)allAvailableSymbols[allAvailableSymbols.Count - 1]);
                    break;
                }
            }
        }
        // If nothing matched, CurrentSymbol is unchanged and LoadSymbols falls back to the first
        // symbol.
        LoadSymbols();
    }
    protected void ButtonNextSymbolClicked(object sender, EventArgs e)
    {
        CheckBoxSelectorPic.Checked = true;
        for (int i = 0; i < allAvailableSymbols.Count; i++)
        {
            // Stops at the first match; with an empty CurrentSymbol that is index 0, so Next
            // selects index 1, or index 0 again when only one symbol exists.
            if (((string)allAvailableSymbols[i]).EndsWith(CurrentSymbol.Value))
            {
                if (i < allAvailableSymbols.Count - 1) 
                {
                    CurrentSymbol.Value = Path.GetFileName((string)allAvailableSymbols[i + 1]);
                    break;
                }
                else
                {
                    CurrentSymbol.Value = Path.GetFileName((string)allAvailableSymbols[0]);
                    break;
                }
            }
        }
        LoadSymbols();
    }
}
