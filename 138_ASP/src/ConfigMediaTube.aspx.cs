/*
 * Edits the settings of one entry folder in a folder-based store, picked by a query-string value
 * and kept inside a fixed parent folder. Page_Init runs on every request: it creates three
 * accessors (the entry, a subfolder of it and a shared global folder), subscribes Save to the
 * master page's save event and builds the dynamic rows and list items, so their posted values and
 * events survive postbacks. Page_Load fills the controls from stored values on first requests
 * only, and Save writes them back through the same accessors. The mixer list boxes are tied
 * together by ID: companion boxes and a hidden field are found by replacing part of a box's ID,
 * MixerChanged refills them, and each row's selections are joined into one stored value.
 */
using StringLookup;
using System;
using System.IO;
using System.Data;
using System.Linq;
using System.Text;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;

public partial class Panels_Computer_Media_Config_ConfigMediaTube : Visi2PageBase
{
    /// <summary>
    /// Referrer of the first request only. Each request builds a new page instance, so on postbacks
    /// this stays empty, and Page_Load reads it only when IsPostBack is false anyway.
    /// </summary>
    private string mReferrer = string.Empty;
    /// <summary>
    /// Accessor for the entry folder chosen by the query string. The common, visu and
    /// function-description tabs share it, and most keys on this page are read and written through
    /// it.
    /// </summary>
    private HouseBaseAccess mHba;
    /// <summary>
    /// Accessor for a subfolder inside the entry folder, holding the announce flag and the two gain
    /// values.
    /// </summary>
    private HouseBaseAccess mHbaMixer;
    /// <summary>
    /// Accessor for a folder outside the entry, the same for every entry, holding the two global
    /// programs.
    /// </summary>
    private HouseBaseAccess mHbaGlobal;
    private string mPath = string.Empty;

    /// <summary>
    /// Runs on first requests and postbacks alike, so the accessors, the Save subscription and all
    /// dynamically built rows and list items exist again before posted values and events are
    /// applied.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        // The right check comes first, before any path is built from request data.
        SecurityHelper.CheckRight(StringLookup.LookupTable.GetString(0), null);
        if (!IsPostBack) mReferrer = this.Request.UrlReferrer != null ? this.Request.UrlReferrer.ToString() : string.Empty;

        string tubesPath = Path.Combine(Visi2Helper.HouseBasePath, StringLookup.LookupTable.GetString(34), StringLookup.LookupTable.GetString(50));
        // The decoded query value is joined to the tubes folder. The check below resolves both
        // paths and answers 400 when the result lands outside, e.g. for a value with parent-folder
        // segments.
        string tubePath = Path.Combine(tubesPath, Visi2Helper.UrlDecode(this.Request.QueryString[StringLookup.LookupTable.GetString(74)]));
        if (!IsPathInsideFolder(tubesPath, tubePath)) throw new HttpException(400, "Invalid entry.");
        mHba = new HouseBaseAccess(tubePath);

        // Built from mHba.HauseBasePath, so it must follow the creation of mHba.
        mHbaMixer = new HouseBaseAccess(Path.Combine(mHba.HauseBasePath, StringLookup.LookupTable.GetString(96)));

        mHbaGlobal = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, StringLookup.LookupTable.GetString(116), StringLookup.LookupTable.GetString(132)));

        // Handlers are not kept between requests, so this runs on every request; without it the
        // master's save would post back without writing anything.
        this.Master.SaveClicked += new EventHandler(this.Save);

        // Sets an attribute of the upload control to a lookup string, the upload button's
        // client-side ID and a second lookup string.
        FileUploadSounds.Attributes[StringLookup.LookupTable.GetString(156)] = StringLookup.LookupTable.GetString(176) + ButtonFileUploadSounds.ClientID + StringLookup.LookupTable.GetString(230);

        // All three tabs share one accessor, and Save later calls each tab's Save, which writes
        // through it.
        this.ConfigTabCommon.Hba = mHba;
        this.ConfigTabVisu.Hba = mHba;
        this.ConfigTabFunctionDesc.Hba = mHba;

        // These four read mHba, so they must follow its creation. Running them in Init, before
        // view state and post data are loaded, lets rows and selections survive a postback.
        AddMediaTubeExtensions();
        CreateExternalSources();
        CreateMediaStores();
        Init_MatrixTubeSwitchMixer();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Nothing is reloaded on postbacks, so controls keep what the user posted and Save writes
        // those values.
        if (!IsPostBack)
        {
            // alle Konfigurationswerte aus der Base lesen
            LoadConfigValues();

            // When the referrer contains a lookup string, a startup script built around the
            // external sources tab's client ID is registered.
            if (!string.IsNullOrEmpty(mReferrer) && mReferrer.Contains(StringLookup.LookupTable.GetString(256)))
            {
                // extra Source hinzugefügt, also die Aktualisierung durchführen
                string script = StringLookup.LookupTable.GetString(300) + this.ConfigTabExternalSources.ClientID + StringLookup.LookupTable.GetString(388);
                ScriptManager.RegisterStartupScript(this.Page, this.GetType(), StringLookup.LookupTable.GetString(402), script, true);
            }

            if (!string.IsNullOrEmpty(mPath))
            {
                ScriptManager.RegisterStartupScript(this.Page, this.GetType(), StringLookup.LookupTable.GetString(424), StringLookup.LookupTable.GetString(446) + mPath + StringLookup.LookupTable.GetString(478), true);
            }
        }
    }

    /// <summary>
    /// Resolves both paths to full form, strips trailing separators and appends exactly one, then
    /// compares ordinally and case-insensitively. The appended separator stops sibling names from
    /// matching: base C:\a\b and path C:\a\bc become "C:\a\b\" and "C:\a\bc\", so the result is
    /// false. A path equal to the base gives true.
    /// </summary>
    private static bool IsPathInsideFolder(string basePath, string path)
    {
        string fullBase = Path.GetFullPath(basePath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(path).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    private void AddMediaTubeExtensions()
    {
        // Without this key the master-tube row is hidden and left empty; Save checks the row's
        // Visible flag and then skips the master setting.
        if (!mHba.ExistsText(StringLookup.LookupTable.GetString(488)))
        {
            this.ConfigRowMasterTube.Visible = false;
            return;
        }

        // The first item has an empty value, so choosing it saves an empty string.
        ListBoxMasterTube.Items.Add(new ListItem(StringLookup.LookupTable.GetString(512), string.Empty));
        foreach (HouseBaseAccess hba in Visi2Helper.GetSortedMediaTubesHauptzonen())
        {
            string desc = hba.ReadText(StringLookup.LookupTable.GetString(530), hba.EntryName);
            // A description of only whitespace also falls back to the entry name.
            if (string.IsNullOrEmpty(desc.Trim())) desc = hba.EntryName;
            ListBoxMasterTube.Items.Add(new ListItem(desc, hba.EntryName));
        }

        string path = mHba.ReadText(StringLookup.LookupTable.GetString(556), string.Empty);
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxMasterTube, path);
    }

    /// <summary>
    /// Called only from LoadConfigValues, on first requests when the output row is shown. Each line
    /// "key=value" of a text file gives an item whose value is the key and whose label is the
    /// trimmed value joined with the key and lookup strings. A line "3=Speaker" relabels an
    /// existing item with value "3" or adds a new one. Lines with no '=' or more than one split
    /// into other than two parts and are skipped. The key is not trimmed, so " 3" does not match
    /// "3".
    /// </summary>
    private void AddSoundDevices()
    {
        string tmpFile = Path.Combine(Visi2Helper.HouseBasePath, StringLookup.LookupTable.GetString(580), StringLookup.LookupTable.GetString(596), StringLookup.LookupTable.GetString(620));
        if (File.Exists(tmpFile))
        {
            foreach (string line in File.ReadAllLines(tmpFile))
            {
                if (!string.IsNullOrEmpty(line))
                {
                    string[] split = line.Split('=');
                    if (split.Length == 2)
                    {
                        ListItem li = ListBoxSoundDevice.Items.FindByValue(split[0]);
                        if (li != null)
                        {
                            li.Text = split[1].Trim() + StringLookup.LookupTable.GetString(674) + split[0] + StringLookup.LookupTable.GetString(682);
                        }
                        else
                        {
                            li = new ListItem(split[1].Trim() + StringLookup.LookupTable.GetString(688) + split[0] + StringLookup.LookupTable.GetString(696), split[0]);
                            ListBoxSoundDevice.Items.Add(li);
                        }
                    }
                }
            }
        }

        // The stored device defaults to 0 when the key is missing.
        int device = mHba.ReadIntegerText(StringLookup.LookupTable.GetString(702), 0);
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxSoundDevice, device);
    }

    private void LoadConfigValues()
    {
        // All six tabs get the same title: a lookup prefix plus the entry's description or entry
        // name.
        string title = StringLookup.LookupTable.GetString(728) + HouseBaseHelper.GetDescriptionOrEntryName(mHba);
        this.ConfigTabVisu.Title = title;
        this.ConfigTabFunctionDesc.Title = title;
        this.ConfigTabCommon.Title = title;
        this.ConfigTabMixer.Title = title;
        this.ConfigTabPrograms.Title = title;
        this.ConfigTabExternalSources.Title = title;

        // The output row is shown when either of two keys exists; once it is hidden, Save skips
        // the device and speaker writes.
        if (mHba.ExistsText(StringLookup.LookupTable.GetString(768)) || mHba.ExistsText(StringLookup.LookupTable.GetString(794)))
        {
            AddSoundDevices();

            int speaker = mHba.ReadIntegerText(StringLookup.LookupTable.GetString(824), 0);
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxSelectSpeaker, speaker);
        }
        else
        {
            ConfigRowOutput.Visible = false;
        }

        // Defaults apply when keys are absent: 120 for the stop delay, 60 for the reconnect
        // timeout.
        this.IntStopDelayInSec.IntValue = mHba.ReadIntegerText(StringLookup.LookupTable.GetString(854), 120);
        this.IntRadioReconnectTimeout.IntValue = mHba.ReadIntegerText(StringLookup.LookupTable.GetString(886), 60);

        // Announce
        if (!Directory.Exists(mHbaMixer.HauseBasePath)) Directory.CreateDirectory(mHbaMixer.HauseBasePath);
        this.BoolAnnounceActive.BoolValue = mHbaMixer.ReadBooleanText(StringLookup.LookupTable.GetString(942), StringLookup.LookupTable.GetString(958));
        // Gains default to 1 and are shown through float-to-string conversion, which follows the
        // current culture. Save writes the box text back without parsing.
        this.TextBoxSoundGain.Text = mHbaMixer.ReadFloatText(StringLookup.LookupTable.GetString(972), 1f) + string.Empty;
        this.TextBoxVoiceGain.Text = mHbaMixer.ReadFloatText(StringLookup.LookupTable.GetString(994), 1f) + string.Empty;

        // Programms
        this.PrgEditPlay.Program = mHba.ReadText(StringLookup.LookupTable.GetString(1016), string.Empty);
        // Every program field defaults to an empty string.
        this.PrgEditStop.Program = mHba.ReadText(StringLookup.LookupTable.GetString(1036), string.Empty);
        this.PrgEditJukebox.Program = mHba.ReadText(StringLookup.LookupTable.GetString(1056), string.Empty);
        this.PrgEditRadio.Program = mHba.ReadText(StringLookup.LookupTable.GetString(1082), string.Empty);
        this.PrgEditBalance.Program = mHba.ReadText(StringLookup.LookupTable.GetString(1104), string.Empty);
        this.PrgEditBass.Program = mHba.ReadText(StringLookup.LookupTable.GetString(1136), string.Empty);
        this.PrgEditMiddle.Program = mHba.ReadText(StringLookup.LookupTable.GetString(1162), string.Empty);
        this.PrgEditTrebles.Program = mHba.ReadText(StringLookup.LookupTable.GetString(1192), string.Empty);
        this.PrgEditVolume.Program = mHba.ReadText(StringLookup.LookupTable.GetString(1224), string.Empty);

        // globale Programms
        this.PrgEditGlobalPlay.Program = mHbaGlobal.ReadText(StringLookup.LookupTable.GetString(1254), string.Empty);
        // Global programs live in the shared folder, so saving them on one entry's page changes
        // them for every entry.
        this.PrgEditGlobalStop.Program = mHbaGlobal.ReadText(StringLookup.LookupTable.GetString(1286), string.Empty);
    }

    /// <summary>
    /// Raised through the master's SaveClicked on a postback. By then Page_Init has rebuilt all
    /// rows and post data is loaded, so the controls hold the user's edits.
    /// </summary>
    private void Save(object sender, EventArgs e)
    {
        // Einstellungen auf die jeweiligen Controls über tragen
        this.ConfigTabCommon.Save();
        this.ConfigTabVisu.Save();
        this.ConfigTabFunctionDesc.Save();

        // When the row is hidden the existing device and speaker keys stay untouched.
        if (this.ConfigRowOutput.Visible)
        {
            mHba.WriteText(StringLookup.LookupTable.GetString(1318), this.ListBoxSoundDevice.SelectedValue);
            mHba.WriteText(StringLookup.LookupTable.GetString(1344), this.ListBoxSelectSpeaker.SelectedValue);
        }

        if (this.ConfigRowMasterTube.Visible)
        {
            mHba.WriteText(StringLookup.LookupTable.GetString(1374), this.ListBoxMasterTube.SelectedValue);
        }

        // Integers are stored as decimal text.
        mHba.WriteText(StringLookup.LookupTable.GetString(1398), this.IntStopDelayInSec.IntValue + string.Empty);
        mHba.WriteText(StringLookup.LookupTable.GetString(1430), this.IntRadioReconnectTimeout.IntValue + string.Empty);

        SaveMatrixShapshot();

        // Announce
        mHbaMixer.WriteText(StringLookup.LookupTable.GetString(1486), this.BoolAnnounceActive.BoolValue + string.Empty);
        mHbaMixer.WriteText(StringLookup.LookupTable.GetString(1502), this.TextBoxSoundGain.Text);
        mHbaMixer.WriteText(StringLookup.LookupTable.GetString(1524), this.TextBoxVoiceGain.Text);

        // Programms
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(1546), this.PrgEditPlay.Program);
        // Programs go through WriteOrDeleteText rather than WriteText, the call also used for the
        // matrix values, whose content is empty when nothing is chosen.
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(1566), this.PrgEditStop.Program);
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(1586), this.PrgEditJukebox.Program);
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(1612), this.PrgEditRadio.Program);
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(1634), this.PrgEditBalance.Program);
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(1666), this.PrgEditBass.Program);
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(1692), this.PrgEditMiddle.Program);
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(1722), this.PrgEditTrebles.Program);
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(1754), this.PrgEditVolume.Program);

        // globale Programms
        mHbaGlobal.WriteOrDeleteText(StringLookup.LookupTable.GetString(1784), this.PrgEditGlobalPlay.Program);
        mHbaGlobal.WriteOrDeleteText(StringLookup.LookupTable.GetString(1816), this.PrgEditGlobalStop.Program);

        // The cast relies on CreateMediaStores adding only media store rows to this placeholder;
        // each row saves through its own accessor.
        foreach (Panels_Computer_Media_Config_ConfigRowMediaStoreControl control in this.PlaceHolderMediaStores.Controls)
        {
            control.SaveMediaStore();
        }
    }

    /// <summary>
    /// Looks for a folder named after this entry. When it is missing, no rows are added; otherwise
    /// each subfolder becomes one row.
    /// </summary>
    private void CreateExternalSources()
    {
        string path = Path.Combine(Visi2Helper.HouseBasePath, StringLookup.LookupTable.GetString(1848), StringLookup.LookupTable.GetString(1864), mHba.EntryName, StringLookup.LookupTable.GetString(1888));
        if (!Directory.Exists(path)) return;
        foreach (string pathExtern in Directory.GetDirectories(path))
        {
            this.PlaceHolderExternalSources.Controls.Add(CreateConfigRowControlExtern(pathExtern));
        }
    }

    /// <summary>
    /// The ID joins a lookup prefix and the folder name, so the same folder gets the same ID on
    /// every request and the rebuilt row receives its posted values and events.
    /// </summary>
    private Panels_Computer_Media_Config_ConfigRowSourceControl CreateConfigRowControlExtern(string path)
    {
        Panels_Computer_Media_Config_ConfigRowSourceControl sc = (Panels_Computer_Media_Config_ConfigRowSourceControl)LoadControl(StringLookup.LookupTable.GetString(1906));
        sc.Hba = new HouseBaseAccess(path);
        sc.UpdatePanel = this.ConfigTabExternalSources.UpdatePanel;
        sc.ID = StringLookup.LookupTable.GetString(2026) + sc.Hba.EntryName;
        return sc;
    }

    /// <summary>
    /// Adds a row for a fixed subfolder of the stores folder first, then one row per existing
    /// subfolder except one whose lower-cased name matches a lookup string. Unlike
    /// CreateExternalSources there is no existence check, so the stores folder must exist, because
    /// Directory.GetDirectories throws otherwise.
    /// </summary>
    private void CreateMediaStores()
    {
        string path = Path.Combine(Visi2Helper.HouseBasePath, StringLookup.LookupTable.GetString(2042), StringLookup.LookupTable.GetString(2062), StringLookup.LookupTable.GetString(2092));
        // neue Mediensource anlegen
        this.PlaceHolderMediaStores.Controls.Add(CreateConfigRowControlMediaStore(Path.Combine(path, StringLookup.LookupTable.GetString(2118))));

        // vorhandene Mediensources anzeigen
        foreach (string pathSc in Directory.GetDirectories(path))
        {
            if (!Path.GetFileName(pathSc).ToLower().Equals(StringLookup.LookupTable.GetString(2132)))
            {
                this.PlaceHolderMediaStores.Controls.Add(CreateConfigRowControlMediaStore(pathSc));
            }
        }
    }

    private Panels_Computer_Media_Config_ConfigRowMediaStoreControl CreateConfigRowControlMediaStore(string path)
    {
        Panels_Computer_Media_Config_ConfigRowMediaStoreControl msc = (Panels_Computer_Media_Config_ConfigRowMediaStoreControl)LoadControl(StringLookup.LookupTable.GetString(2146));
        msc.Hba = new HouseBaseAccess(path);
        // Every store row shares the media stores tab's update panel, and its ID is built from the
        // folder name as for external sources.
        msc.UpdatePanel = this.ConfigTabMediaStores.UpdatePanel;
        msc.ID = StringLookup.LookupTable.GetString(2274) + msc.Hba.EntryName;
        return msc;
    }

    /// <summary>
    /// Fills the ten mixer boxes with the same tube list, then applies stored values: up to six
    /// lines of a file in the entry folder for the switch boxes, and one key each for volume,
    /// balance, tone and power.
    /// </summary>
    private void Init_MatrixTubeSwitchMixer()
    {
        // Tube - Quellen befüllen
        HandleMatrixTubeSwitchMixerListBox(ListBoxTubeSwitchMixer1);
        HandleMatrixTubeSwitchMixerListBox(ListBoxTubeSwitchMixer2);
        HandleMatrixTubeSwitchMixerListBox(ListBoxTubeSwitchMixer3);
        HandleMatrixTubeSwitchMixerListBox(ListBoxTubeSwitchMixer4);
        HandleMatrixTubeSwitchMixerListBox(ListBoxTubeSwitchMixer5);
        HandleMatrixTubeSwitchMixerListBox(ListBoxTubeSwitchMixer6);

        // Volume Quellen befüllen
        HandleMatrixTubeSwitchMixerListBox(ListBoxVolumeControlMixer);

        // Balance Quellen befüllen
        HandleMatrixTubeSwitchMixerListBox(ListBoxBalanceControlMixer);

        // Tone Quellen befüllen
        HandleMatrixTubeSwitchMixerListBox(ListBoxToneControlMixer);

        // Power Quellen befüllen
        HandleMatrixTubeSwitchMixerListBox(ListBoxPowerControlMixer);

        // laden
        if (File.Exists(Path.Combine(mHba.HauseBasePath, StringLookup.LookupTable.GetString(2298))))
        {
            int i = 1;
            // The encoding is taken by name from a lookup string; Encoding.GetEncoding throws for
            // an unknown name.
            foreach (string line in File.ReadAllLines(Path.Combine(mHba.HauseBasePath, StringLookup.LookupTable.GetString(2340)), Encoding.GetEncoding(StringLookup.LookupTable.GetString(2382))))
            {
                if (i > 6) break;
                HandleMatrixTubeSwitchMixerItem(line, GetTubeSwitchMixerListBox(i++));
            }
        }

        // Volume, Balance und Tone, Power
        HandleMatrixTubeSwitchMixerItem(mHba.ReadText(StringLookup.LookupTable.GetString(2406), string.Empty), ListBoxVolumeControlMixer);
        // Each global mixer value is one key; an empty string leaves its box without a stored
        // selection.
        HandleMatrixTubeSwitchMixerItem(mHba.ReadText(StringLookup.LookupTable.GetString(2446), string.Empty), ListBoxBalanceControlMixer);
        HandleMatrixTubeSwitchMixerItem(mHba.ReadText(StringLookup.LookupTable.GetString(2488), string.Empty), ListBoxToneControlMixer);
        HandleMatrixTubeSwitchMixerItem(mHba.ReadText(StringLookup.LookupTable.GetString(2524), string.Empty), ListBoxPowerControlMixer);
    }

    /// <summary>
    /// Maps 1 to 6 to the switch boxes and any other number to null; the only caller stops at 6.
    /// </summary>
    private ListBox GetTubeSwitchMixerListBox(int i)
    {
        switch (i)
        {
            case 1: return ListBoxTubeSwitchMixer1;
            case 2: return ListBoxTubeSwitchMixer2;
            case 3: return ListBoxTubeSwitchMixer3;
            case 4: return ListBoxTubeSwitchMixer4;
            case 5: return ListBoxTubeSwitchMixer5;
            case 6: return ListBoxTubeSwitchMixer6;
        }
        return null;
    }

    /// <summary>
    /// The value is split at the characters of a lookup string; its first field is selected in lb.
    /// The raw value is written to the hidden field matched to lb by ID replacement before
    /// MixerChanged runs, because MixerChanged reads that field as the stored value.
    /// </summary>
    private void HandleMatrixTubeSwitchMixerItem(string value, ListBox lb)
    {
        if (lb.Parent.FindControl(lb.ID.Replace(StringLookup.LookupTable.GetString(2562), StringLookup.LookupTable.GetString(2580))) != null)
        {
            HiddenField hf = (HiddenField)lb.Parent.FindControl(lb.ID.Replace(StringLookup.LookupTable.GetString(2606), StringLookup.LookupTable.GetString(2624)));
            hf.Value = value;
        }

        // For an empty value the hidden field is still set to empty, but nothing is selected and
        // the companion boxes are not refilled.
        if (!string.IsNullOrEmpty(value))
        {
            string[] split = value.Split(StringLookup.LookupTable.GetString(2650).ToCharArray());
            Visi2Helper.ListBoxSelectOrInsertValue(lb, split[0]);
            // Called directly with lb as sender, so the companion boxes are filled for the stored
            // mixer and their stored parts selected; e is null and not read.
            MixerChanged(lb, null);
        }
    }

    /// <summary>
    /// Clearing first keeps the list from growing on each request. A blank item comes first, then
    /// one item per subfolder, with the folder name as fallback when the description is null or
    /// empty (whitespace is not trimmed here, unlike AddMediaTubeExtensions). A missing folder
    /// leaves only the blank item.
    /// </summary>
    private static void HandleMatrixTubeSwitchMixerListBox(ListBox lb)
    {
        // Sourcen befüllen
        lb.Items.Clear();
        lb.Items.Add(string.Empty);
        string path = Path.Combine(Visi2Helper.HouseBasePath, StringLookup.LookupTable.GetString(2656), StringLookup.LookupTable.GetString(2672));
        if (!Directory.Exists(path)) return;
        foreach (string pathTube in Directory.GetDirectories(path))
        {
            HouseBaseAccess hba = new HouseBaseAccess(pathTube);
            string desc = hba.ReadText(StringLookup.LookupTable.GetString(2698), hba.EntryName);
            if (string.IsNullOrEmpty(desc)) desc = hba.EntryName;
            ListItem li = new ListItem(desc, hba.EntryName);
            lb.Items.Add(li);
        }
    }

    /// <summary>
    /// Handles selection changes of a mixer box and is also called from
    /// HandleMatrixTubeSwitchMixerItem during Page_Init. Companion controls are found in the same
    /// parent by replacing part of the mixer box ID: the source box must exist, while the output
    /// box and the hidden field are optional.
    /// </summary>
    protected void MixerChanged(object sender, EventArgs e)
    {
        ListBox lbMixer = (ListBox)sender;
        ListBox lbSource = (ListBox)lbMixer.Parent.FindControl(lbMixer.ID.Replace(StringLookup.LookupTable.GetString(2724), StringLookup.LookupTable.GetString(2738)));
        ListBox lbOutput = null;
        if (lbMixer.Parent.FindControl(lbMixer.ID.Replace(StringLookup.LookupTable.GetString(2754), StringLookup.LookupTable.GetString(2768))) != null)
        {
            lbOutput = (ListBox)lbMixer.Parent.FindControl(lbMixer.ID.Replace(StringLookup.LookupTable.GetString(2782), StringLookup.LookupTable.GetString(2796)));
        }

        // Holds the stored value for this row; stays empty when the row has no hidden field.
        string current = string.Empty;
        if (lbMixer.Parent.FindControl(lbMixer.ID.Replace(StringLookup.LookupTable.GetString(2810), StringLookup.LookupTable.GetString(2828))) != null)
        {
            current = ((HiddenField)lbMixer.Parent.FindControl(lbMixer.ID.Replace(StringLookup.LookupTable.GetString(2854), StringLookup.LookupTable.GetString(2872)))).Value;
        }

        // Sourcen befüllen
        string path = Path.Combine(Visi2Helper.HouseBasePath, StringLookup.LookupTable.GetString(2898), StringLookup.LookupTable.GetString(2914), lbMixer.SelectedValue, StringLookup.LookupTable.GetString(2940));
        // The source box is rebuilt every time: a blank item, then one per subfolder under the
        // chosen mixer entry. With no mixer chosen or no such folder, only the blank item is left.
        lbSource.Items.Clear();
        lbSource.Items.Add(string.Empty);
        if (!string.IsNullOrEmpty(lbMixer.SelectedValue) && Directory.Exists(path))
        {
            foreach (string pathEntry in Directory.GetDirectories(path))
            {
                HouseBaseAccess hba = new HouseBaseAccess(pathEntry);
                string desc = hba.ReadText(StringLookup.LookupTable.GetString(2958), hba.EntryName);
                if (string.IsNullOrEmpty(desc)) desc = hba.EntryName;
                lbSource.Items.Add(new ListItem(desc, hba.EntryName));
            }
        }

        // Only rows with an output box get the same refill, under another subfolder of the chosen
        // mixer entry.
        if (lbOutput != null)
        {
            // Output Slave Sourcen befüllen
        lbOutput.Items.Clear();
        lbOutput.Items.Add(string.Empty);
            string pathm = Path.Combine(Visi2Helper.HouseBasePath, StringLookup.LookupTable.GetString(2984), StringLookup.LookupTable.GetString(3000), lbMixer.SelectedValue, StringLookup.LookupTable.GetString(3026));
            if (lbOutput != null && Directory.Exists(pathm))
        {
                foreach (string pathEntry in Directory.GetDirectories(pathm))
            {
                HouseBaseAccess hba = new HouseBaseAccess(pathEntry);
                    string descm = hba.ReadText(StringLookup.LookupTable.GetString(3062), hba.EntryName);
                    if (string.IsNullOrEmpty(descm)) descm = hba.EntryName;
                    lbOutput.Items.Add(new ListItem(descm, hba.EntryName));
            }
        }
        }

        // Value setzen
        if (!string.IsNullOrEmpty(current))
        {
            string[] split = current.Split(StringLookup.LookupTable.GetString(3088).ToCharArray());
            // Stored source and output are applied only when the stored mixer equals the current
            // choice, or on first requests. Example: stored M1, S2, O1; after a postback where the
            // user picks M2, the new lists get no stored selection, and picking M1 again selects
            // S2 and O1.
            if (split[0] == lbMixer.SelectedValue || !IsPostBack)
            {
                // Missing fields become empty, so a two-field value selects an empty output.
                string sourcevalue = split.Length >= 2 ? split[1]  :  string.Empty;
                Visi2Helper.ListBoxSelectOrInsertValue(lbSource, sourcevalue);

                string outputvalue = split.Length >= 3 ? split[2] : string.Empty;
                if (lbOutput != null)
                    Visi2Helper.ListBoxSelectOrInsertValue(lbOutput, outputvalue);
            }
        }
    }

    /// <summary>
    /// Joins the six switch rows, each with a lookup suffix, into one key; the four global mixers
    /// go to separate keys without a suffix. A row with nothing chosen adds an empty string, so
    /// with all six empty the content is empty.
    /// </summary>
    private void SaveMatrixShapshot()
    {
        string content = string.Empty;

        // TubeSwitchMixers
        content += GetMatrixTubeSwitchMixerContent(ListBoxTubeSwitchMixer1, true);
        content += GetMatrixTubeSwitchMixerContent(ListBoxTubeSwitchMixer2, true);
        content += GetMatrixTubeSwitchMixerContent(ListBoxTubeSwitchMixer3, true);
        content += GetMatrixTubeSwitchMixerContent(ListBoxTubeSwitchMixer4, true);
        content += GetMatrixTubeSwitchMixerContent(ListBoxTubeSwitchMixer5, true);
        content += GetMatrixTubeSwitchMixerContent(ListBoxTubeSwitchMixer6, true);

        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(3094), content);

        // Global Sound Mixer
        // Volume
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(3128), GetMatrixTubeSwitchMixerContent(ListBoxVolumeControlMixer, false));

        // Balance
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(3168), GetMatrixTubeSwitchMixerContent(ListBoxBalanceControlMixer, false));

        // Tone
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(3210), GetMatrixTubeSwitchMixerContent(ListBoxToneControlMixer, false));

        // Power
        mHba.WriteOrDeleteText(StringLookup.LookupTable.GetString(3246), GetMatrixTubeSwitchMixerContent(ListBoxPowerControlMixer, false));
    }

    /// <summary>
    /// Every caller passes a mixer box as lbSource. The first field is that box's selection, the
    /// second the selection of the box found by ID replacement, and the third the output box's
    /// selection when it exists and is not empty.
    /// </summary>
    private static string GetMatrixTubeSwitchMixerContent(ListBox lbSource, bool appendComment = false)
    {
        ListBox lbMixer = (ListBox)lbSource.Parent.FindControl(lbSource.ID.Replace(StringLookup.LookupTable.GetString(3284), StringLookup.LookupTable.GetString(3298)));
        ListBox lbOutput = null;
        if (lbSource.Parent.FindControl(lbSource.ID.Replace(StringLookup.LookupTable.GetString(3314), StringLookup.LookupTable.GetString(3328))) != null)
        {
            lbOutput = (ListBox)lbSource.Parent.FindControl(lbSource.ID.Replace(StringLookup.LookupTable.GetString(3342), StringLookup.LookupTable.GetString(3356)));
        }


        // With nothing selected in the box passed in, the result is empty whatever the other boxes
        // hold.
        if (!string.IsNullOrEmpty(lbSource.SelectedValue))
        {
            string content = lbSource.SelectedValue + StringLookup.LookupTable.GetString(3370) + lbMixer.SelectedValue;
            // The output field is left off when the box is missing or unselected, so a value has
            // two or three fields.
            if (lbOutput != null && !string.IsNullOrEmpty(lbOutput.SelectedValue))
            {
                content += StringLookup.LookupTable.GetString(3376) + lbOutput.SelectedValue;
            }
                if (appendComment)
                {
                    content += StringLookup.LookupTable.GetString(3382);
                }
                return content;
            }
        return string.Empty;
    }

    /// <summary>
    /// Only registers a fixed startup script; nothing is saved.
    /// </summary>
    protected void ButtonGotoMixerConfigClicked(object sender, EventArgs e)
    {
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), StringLookup.LookupTable.GetString(3390), StringLookup.LookupTable.GetString(3414), true);
    }

    protected void ButtonCreateNewStoreClicked(object sender, EventArgs e)
    {
        // The script text embeds the refresh button's client ID.
        string updateMediaStores = StringLookup.LookupTable.GetString(3644) + ButtonRefreshMediaStores.ClientID;
        string script = StringLookup.LookupTable.GetString(3780) + updateMediaStores + StringLookup.LookupTable.GetString(3806);
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), StringLookup.LookupTable.GetString(3836), script, true);
    }
    /// <summary>
    /// Does nothing itself: the postback runs Page_Init again, which rescans the store folders and
    /// rebuilds the rows, so a newly created store appears.
    /// </summary>
    protected void ButtonRefreshMediaStoresClicked(object sender, EventArgs e)
    {
    }

    protected void ButtonCreateNewExternalSourceClicked(object sender, EventArgs e)
    {
        // The entry name is URL-encoded before it goes into the script, along with the refresh
        // button's client ID.
        string updateExternalSources = StringLookup.LookupTable.GetString(3868) + Visi2Helper.UrlEncode(mHba.EntryName) + StringLookup.LookupTable.GetString(3994) + ButtonRefreshSources.ClientID;
        string script = StringLookup.LookupTable.GetString(4022) + updateExternalSources + StringLookup.LookupTable.GetString(4048);
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), StringLookup.LookupTable.GetString(4078), script, true);
    }
    /// <summary>
    /// Like the store refresh: the postback alone makes Page_Init rebuild the external source rows.
    /// </summary>
    protected void ButtonRefreshSourcesClicked(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Saves an uploaded file into the sounds folder without overwriting; every outcome, including
    /// exceptions, ends as a message in the label.
    /// </summary>
    protected void ButtonFileUploadSoundsClicked(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(FileUploadSounds.FileName))
        {
            try
            {
                string soundsPath = Path.Combine(Visi2Helper.HouseBasePath, StringLookup.LookupTable.GetString(4112), StringLookup.LookupTable.GetString(4136));
                // FileName comes from the client; a name with parent segments or a rooted path
                // resolves outside soundsPath.
                string path = Path.Combine(soundsPath, FileUploadSounds.FileName);
                // Rejects names that resolve outside the sounds folder or to the folder itself,
                // such as "."; the ArgumentException is caught below and shown like any other
                // error.
                if (!IsPathInsideFolder(soundsPath, path) || string.Equals(Path.GetFullPath(soundsPath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar), Path.GetFullPath(path).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar), StringComparison.OrdinalIgnoreCase))
                {
                    throw new ArgumentException("Invalid file name.");
                }
                // An existing file is never replaced; the user gets a message and nothing is
                // written.
                if (File.Exists(path))
                {
                    LabelFileUploadSounds.Attributes[StringLookup.LookupTable.GetString(4152)] = StringLookup.LookupTable.GetString(4166);
                    LabelFileUploadSounds.Text = StringLookup.LookupTable.GetString(4188) + FileUploadSounds.FileName + StringLookup.LookupTable.GetString(4206);
                    return;
                }
                // Size in whole kilobytes by integer division, read before saving: 1500 bytes show
                // as 1, and files under 1024 bytes as 0.
                int filesize = FileUploadSounds.PostedFile.ContentLength / 1024;
                FileUploadSounds.PostedFile.SaveAs(path);
                FileUploadSounds.PostedFile.InputStream.Dispose();
                FileUploadSounds.Dispose();
                LabelFileUploadSounds.Attributes[StringLookup.LookupTable.GetString(4250)] = StringLookup.LookupTable.GetString(4264);
                LabelFileUploadSounds.Text = StringLookup.LookupTable.GetString(4290) + Path.GetFileName(path) + StringLookup.LookupTable.GetString(4308) + filesize + StringLookup.LookupTable.GetString(4318);
            }
            catch (Exception ex)
            {
                // Any failure, rejected names included, shows the exception message.
                LabelFileUploadSounds.Attributes[StringLookup.LookupTable.GetString(4392)] = StringLookup.LookupTable.GetString(4406);
                LabelFileUploadSounds.Text = StringLookup.LookupTable.GetString(4428) + ex.Message;
            }
        }
        else
        {
            // Reached when the upload control holds no file name.
            LabelFileUploadSounds.Attributes[StringLookup.LookupTable.GetString(4446)] = StringLookup.LookupTable.GetString(4460);
            LabelFileUploadSounds.Text = StringLookup.LookupTable.GetString(4482);
        }
    }
}
