/*
 * Loads the settings of one house-base entry from a HouseBaseAccess accessor into a configuration
 * tab, and writes the edited values back to it. Assigning Hba stores the accessor and runs
 * ControlTabUpdate. That method reads the map, position, width, smart icon, visibility flags, PDA
 * flag and single-click settings into the page controls, and hides rows that do not apply to the
 * entry's HouseBaseType. The smart icon options and icon chooser rows depend on that type and are
 * built at run time; the list's selection decides whether the choosers or an info block are shown.
 * Save reads the same controls and writes each value back through m_hba, skipping rows that
 * ControlTabUpdate hid, so Hba must be set before Save is called.
 */
using System;
using System.Drawing;
using System.IO;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class UserControls_Config_ConfigTabVisualisation : System.Web.UI.UserControl
{
    /// <summary>
    /// Accessor for the entry being edited; it stays null until the Hba setter runs, and
    /// ControlTabUpdate is the only method that checks it for null.
    /// </summary>
    private HouseBaseAccess m_hba = null;

    /// <summary>
    /// Runs the fill during Init; when no accessor has been assigned yet, ControlTabUpdate returns
    /// at once and the fill happens later from the Hba setter.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        ControlTabUpdate();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Reads every setting of the current entry into the controls. List items and icon chooser rows
    /// are appended rather than replaced, so each call adds to what the lists already hold. The
    /// width row stays visible only for Repeater and TextBox entries, or when the entry already has
    /// one particular text key; in that case the width is read with 50 as the fallback.
    /// </summary>
    private void ControlTabUpdate()
    {
        // Without an accessor there is nothing to read, so the call from Page_Init does no work
        // when Hba is assigned later.
        if (m_hba == null) return;

        HouseBaseType hbaType = HouseBaseHelper.GetHouseBaseType(Hba);
        // The tab title is a fixed prefix followed by whatever GetDescriptionOrEntryName returns;
        // it overwrites any value set earlier through the Title property.
        ConfigTabVisualisation.Title = StringTable.Get(368) + HouseBaseHelper.GetDescriptionOrEntryName(m_hba);

        // map
        InsertMapList();

        // position
        Point p = m_hba.ReadPosXY();
        // Coordinates are shown as plain integers, and concatenating with string.Empty converts
        // them, e.g. X = 120 becomes "120". Save adds a suffix when writing them back.
        TextBoxPosX.Text = p.X + string.Empty;
        TextBoxPosY.Text = p.Y + string.Empty;

        // size
        if (hbaType != HouseBaseType.Repeater && hbaType != HouseBaseType.TextBox && !m_hba.ExistsText(StringTable.Get(408)))
        ConfigRowSize.Visible = false;
        else
        IntegerWidth.IntValue = m_hba.ReadIntegerText(StringTable.Get(422), 50);

        // icon
        InsertSmartIcon();

        // hide
        if (hbaType == HouseBaseType.Single || hbaType == HouseBaseType.Dual || hbaType == HouseBaseType.Multi || hbaType == HouseBaseType.Chart)
        {
            // Each checkbox shows the negation of the stored flag, and Save writes the negation
            // back, so an unchanged box round-trips: a stored true shows as unchecked, and
            // unchecked is saved as "True". Only Single, Dual, Multi and Chart entries have this
            // row.
            BoolShowInScenes.BoolValue = !m_hba.ReadBooleanText(StringTable.Get(436), StringTable.Get(472));
            BoolShowInGroups.BoolValue = !m_hba.ReadBooleanText(StringTable.Get(486), StringTable.Get(522));
            BoolShowInAttendSim.BoolValue = !m_hba.ReadBooleanText(StringTable.Get(536), StringTable.Get(578));
        }
        else
        {
            // Save checks this Visible value, so the three hide keys are never written for other
            // types.
            ConfigRowHide.Visible = false;
        }

        // pda
        if (hbaType == HouseBaseType.Single || hbaType == HouseBaseType.Dual || hbaType == HouseBaseType.Multi || hbaType == HouseBaseType.Repeater || hbaType == HouseBaseType.ButtonSensor)
        {
            // Uses the same inversion as the hide flags; the PDA row exists only for Single, Dual,
            // Multi, Repeater and ButtonSensor entries.
            BoolShowOnPda.BoolValue = !m_hba.ReadBooleanText(StringTable.Get(592), StringTable.Get(622));
        }
        else
        {
            // When this row is hidden, Save skips the PDA key.
            ConfigRowPDA.Visible = false;
        }

        // single click
        SingleClickUpdate();

        // smart icon program for protection
        PrgEditLockSmartIcon.Program = Hba.ReadText(StringTable.Get(636), string.Empty);
    }

    #region map

    /// <summary>
    /// Lists every map entry name in the order GetSortedMaps returns them, then hands the list and
    /// the stored map value to ListBoxSelectOrInsertValue.
    /// </summary>
    private void InsertMapList()
    {
        foreach (HouseBaseAccess hba in Visi2Helper.GetSortedMaps())
            ListBoxMap.Items.Add(hba.EntryName);

        // An empty string is the fallback when the entry has no stored map.
        string value = m_hba.ReadText(StringTable.Get(676), string.Empty);
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxMap, value);
    }

    #endregion map

    #region smart icons

    /// <summary>
    /// Builds the smart icon options for the entry's type. Each branch adds (text, value) items,
    /// sets the fallback selection in standard, and adds icon chooser rows, passing true for the
    /// row that closes the group. A type that no branch matches gets no type-specific items, an
    /// empty fallback and no chooser rows. One common option is appended for every type afterwards.
    /// </summary>
    private void InsertSmartIcon()
    {
        HouseBaseType hbaType = HouseBaseHelper.GetHouseBaseType(Hba);

        // Stays empty for types that no branch matches, so a blank stored value then passes an
        // empty string to the selection helper.
        string standard = string.Empty;

        // Single and Dual share sixteen options and two chooser rows.
        if (hbaType == HouseBaseType.Single || hbaType == HouseBaseType.Dual)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(688), StringTable.Get(702)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(716), StringTable.Get(738)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(754), StringTable.Get(778)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(788), StringTable.Get(802)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(818), StringTable.Get(842)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(862), StringTable.Get(886)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(902), StringTable.Get(914)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(926), StringTable.Get(944)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(960), StringTable.Get(986)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1006), StringTable.Get(1024)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1036), StringTable.Get(1054)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1072), StringTable.Get(1090)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1108), StringTable.Get(1124)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1138), StringTable.Get(1152)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1166), StringTable.Get(1184)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1200), StringTable.Get(1218)));

            standard = StringTable.Get(1234);

            // The first chooser does not set IsLastSubRow; the second passes true, which marks it
            // as the group's final sub-row.
            AddIconChooser(StringTable.Get(1248), StringTable.Get(1268));
            AddIconChooser(StringTable.Get(1290), StringTable.Get(1310), true);
        }
        else if (hbaType == HouseBaseType.Multi)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1334), StringTable.Get(1350)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1368), StringTable.Get(1386)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1418), StringTable.Get(1458)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1506), StringTable.Get(1524)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1554), StringTable.Get(1580)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1610), StringTable.Get(1630)));

            standard = StringTable.Get(1660);

            AddIconChooser(StringTable.Get(1678), StringTable.Get(1700));
            AddIconChooser(StringTable.Get(1722), StringTable.Get(1746), true);
        }
        else if (hbaType == HouseBaseType.Blind)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1772), StringTable.Get(1804)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1826), StringTable.Get(1846)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1876), StringTable.Get(1910)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(1952), StringTable.Get(1988)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2030), StringTable.Get(2062)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2106), StringTable.Get(2136)));

            standard = StringTable.Get(2186);

            AddIconChooser(StringTable.Get(2208), StringTable.Get(2228));
            AddIconChooser(StringTable.Get(2250), StringTable.Get(2270), true);
        }
        else if (hbaType == HouseBaseType.Repeater || hbaType == HouseBaseType.TextBox)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2294), StringTable.Get(2318)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2344), StringTable.Get(2368)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2392), StringTable.Get(2420)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2440), StringTable.Get(2458)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2484), StringTable.Get(2510)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2536), StringTable.Get(2548)));

            standard = StringTable.Get(2560);
            AddIconChooser(StringTable.Get(2586), StringTable.Get(2598), true);
        }
        else if (hbaType == HouseBaseType.ButtonSensor)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2616), StringTable.Get(2632)));

            standard = StringTable.Get(2648);
            AddIconChooser(StringTable.Get(2664), StringTable.Get(2676), true);
        }
        else if (hbaType == HouseBaseType.Chart)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2694), StringTable.Get(2708)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2722), StringTable.Get(2750)));

            standard = StringTable.Get(2768);
            AddIconChooser(StringTable.Get(2782), StringTable.Get(2794), true);
        }
        else if (hbaType == HouseBaseType.Dimmer)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2812), StringTable.Get(2826)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2840), StringTable.Get(2874)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2884), StringTable.Get(2910)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2926), StringTable.Get(2944)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(2960), StringTable.Get(3008)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(3032), StringTable.Get(3088)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(3126), StringTable.Get(3138)));

            standard = StringTable.Get(3150);

            AddIconChooser(StringTable.Get(3164), StringTable.Get(3190));
            AddIconChooser(StringTable.Get(3208), StringTable.Get(3232), true);
        }
        else if (hbaType == HouseBaseType.Intensity)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(3260), StringTable.Get(3280)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(3300), StringTable.Get(3334)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(3344), StringTable.Get(3370)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(3386), StringTable.Get(3430)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(3460), StringTable.Get(3474)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(3488), StringTable.Get(3520)));

            standard = StringTable.Get(3548);

            AddIconChooser(StringTable.Get(3568), StringTable.Get(3588));
            AddIconChooser(StringTable.Get(3610), StringTable.Get(3630), true);
        }
        else if (hbaType == HouseBaseType.PictureRotational)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(3654), StringTable.Get(3678)));

            standard = StringTable.Get(3700);
            // Rotational pictures get one fixed chooser followed by one chooser per matching file;
            // none of these rows passes isLast.
            AddIconChooser(StringTable.Get(3722), StringTable.Get(3754));

            // Files are found in the entry's HauseBasePath with a pattern from the string table,
            // in the order Directory.GetFiles returns them, which is not guaranteed to be sorted.
            foreach (string path in Directory.GetFiles(m_hba.HauseBasePath, StringTable.Get(3772)))
            {
                // Substring skips as many leading characters as the prefix string has, without
                // checking that the name starts with that prefix; a name shorter than the prefix
                // throws ArgumentOutOfRangeException. With a five-character prefix, a
                // seven-character stem yields its last two characters.
                string value = Path.GetFileNameWithoutExtension(path).Substring(StringTable.Get(3802).Length);
                // The full stem without its extension becomes the chooser's Filename, which is
                // also the key its picture is read from and written to.
                AddIconChooser(StringTable.Get(3822) + value, Path.GetFileNameWithoutExtension(path));
            }
        }
        else if (hbaType == HouseBaseType.Calendar)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(3846), StringTable.Get(3896)));

            standard = StringTable.Get(3906);
            AddIconChooser(StringTable.Get(3916), StringTable.Get(3928), true);
        }
        else if (hbaType == HouseBaseType.Clock)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(3946), StringTable.Get(3990)));

            standard = StringTable.Get(4012);
            AddIconChooser(StringTable.Get(4034), StringTable.Get(4046), true);
        }
        else if (hbaType == HouseBaseType.Matrix)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4064), StringTable.Get(4094)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4122), StringTable.Get(4154)));

            standard = StringTable.Get(4178);
            AddIconChooser(StringTable.Get(4206), StringTable.Get(4218), true);
        }
        else if (hbaType == HouseBaseType.Picture)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4236), StringTable.Get(4270)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4286), StringTable.Get(4308)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4338), StringTable.Get(4350)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4372), StringTable.Get(4384)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4406), StringTable.Get(4440)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4476), StringTable.Get(4514)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4552), StringTable.Get(4580)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4620), StringTable.Get(4652)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4680), StringTable.Get(4714)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4744), StringTable.Get(4756)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4780), StringTable.Get(4794)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4820), StringTable.Get(4846)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4878), StringTable.Get(4910)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(4950), StringTable.Get(4982)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5020), StringTable.Get(5062)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5104), StringTable.Get(5152)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5190), StringTable.Get(5220)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5256), StringTable.Get(5296)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5340), StringTable.Get(5358)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5382), StringTable.Get(5400)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5438), StringTable.Get(5452)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5478), StringTable.Get(5492)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5518), StringTable.Get(5532)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5558), StringTable.Get(5570)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5594), StringTable.Get(5628)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5660), StringTable.Get(5686)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5716), StringTable.Get(5738)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5766), StringTable.Get(5792)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5826), StringTable.Get(5850)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5888), StringTable.Get(5920)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(5962), StringTable.Get(5992)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(6032), StringTable.Get(6042)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(6064), StringTable.Get(6092)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(6124), StringTable.Get(6150)));

            standard = StringTable.Get(6186);
            AddIconChooser(StringTable.Get(6202), StringTable.Get(6214), true);
        }
        else if (hbaType == HouseBaseType.Alarm)
        {
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(6232), StringTable.Get(6250)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(6268), StringTable.Get(6300)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(6334), StringTable.Get(6366)));
            ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(6402), StringTable.Get(6432)));

            standard = StringTable.Get(6458);
            AddIconChooser(StringTable.Get(6476), StringTable.Get(6488), true);
        }

        // Appended for every type, after the type-specific items.
        ListBoxSmartIcon.Items.Add(new ListItem(StringTable.Get(6506), StringTable.Get(6544)));

        // A blank or whitespace-only stored value is replaced by the type's fallback before
        // selection; for example, "  " trims to empty, so standard is used.
        string value2 = m_hba.ReadText(StringTable.Get(6560), string.Empty);
        if (string.IsNullOrEmpty(value2.Trim()))
        {
            value2 = standard;
        }
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxSmartIcon, value2);

        // Brings the preview image and the chooser and info visibility in line with the selection
        // just made, because no selection-change postback has happened yet.
        ListBoxSmartIcon_SelectedIndexChanged();
    }

    /// <summary>
    /// Creates one sub-row holding an icon chooser and appends it to PlaceHolderIconChooser. Save
    /// walks that placeholder expecting each child to be a ConfigSubRowControl whose found
    /// container holds the chooser at index 0, so nothing else may be added there.
    /// </summary>
    private void AddIconChooser(string title, string filename, bool isLast = false)
    {
        // The control paths and the container ID come from the string table; if FindControl does
        // not find the container, the Add call below throws NullReferenceException.
        UserControls_Config_ConfigSubRowControl configSubRow = (UserControls_Config_ConfigSubRowControl)LoadControl(StringTable.Get(6590));
        configSubRow.Title = title;
        UserControls_Config_IconChooserControl iconChooser = (UserControls_Config_IconChooserControl)LoadControl(StringTable.Get(6686));
        iconChooser.Filename = filename;
        // The filename doubles as the accessor key, so the chooser starts with the picture stored
        // under that key, or with an empty string.
        iconChooser.Picture = m_hba.ReadText(filename, string.Empty);
        configSubRow.FindControl(StringTable.Get(6780)).Controls.Add(iconChooser);
        configSubRow.IsLastSubRow = isLast;
        PlaceHolderIconChooser.Controls.Add(configSubRow);
    }

    #endregion smart icons

    #region single click

    /// <summary>
    /// Sets up the single-click program and the use-default flag; only Single, Dual and Multi
    /// entries have these rows.
    /// </summary>
    private void SingleClickUpdate()
    {
        HouseBaseType hbaType = HouseBaseHelper.GetHouseBaseType(Hba);

        // select program, visibility
        if (hbaType != HouseBaseType.Single && hbaType != HouseBaseType.Dual && hbaType != HouseBaseType.Multi)
        {
            // Both rows are hidden together, and Save tests only ConfigRowSingleClick.Visible
            // before writing both keys.
            ConfigRowSingleClick.Visible = false;
            ConfigRowSingleClickStandard.Visible = false;
            return;
        }

        PrgEditSingleClick.Program = Hba.ReadText(StringTable.Get(6820), string.Empty);

        // autoname is the default passed to ReadBooleanText, and oldlang is the text that replaces
        // a placeholder in the sub-row title. Both are chosen per type and stay empty only for
        // types that the early return has already excluded.
        string autoname = string.Empty;
        string oldlang = string.Empty;
        if (hbaType == HouseBaseType.Single)
        {
            autoname = StringTable.Get(6854);
            oldlang = StringTable.Get(6866);
        }
        else if (hbaType == HouseBaseType.Dual)
        {
            autoname = StringTable.Get(6894);
            oldlang = StringTable.Get(6908);
        }
        else if (hbaType == HouseBaseType.Multi)
        {
            autoname = StringTable.Get(6938);
            oldlang = StringTable.Get(6952);
        }

        BoolSingleClickUseDefault.BoolValue = Hba.ReadBooleanText(StringTable.Get(6986), autoname);
        ConfigSubRowSingleClickDefault.Title = ConfigSubRowSingleClickDefault.Title.Replace(StringTable.Get(7032), oldlang);
    }

    #endregion single click

    #region properties

    /// <summary>
    /// Setting the accessor at once reads all settings into the controls; assigning null stores
    /// null and fills nothing.
    /// </summary>
    public HouseBaseAccess Hba
    {
        get
        {
            return m_hba;
        }
        set
        {
            m_hba = value;
            ControlTabUpdate();
        }
    }

    /// <summary>
    /// Tab, Title and Subtitle pass through to the inner ConfigTabVisualisation control, which
    /// ControlConfigTab also exposes directly.
    /// </summary>
    public string Tab
    {
        get { return ConfigTabVisualisation.Tab; }
        set { ConfigTabVisualisation.Tab = value; }
    }

    public string Title
    {
        get { return ConfigTabVisualisation.Title; }
        set { ConfigTabVisualisation.Title = value; }
    }

    public string Subtitle
    {
        get { return ConfigTabVisualisation.Subtitle; }
        set { ConfigTabVisualisation.Subtitle = value; }
    }

    public UserControls_Config_ConfigTabControl ControlConfigTab
    {
        get
        {
            return ConfigTabVisualisation;
        }
    }

    #endregion properties

    /// <summary>
    /// Writes the edited values back through m_hba, in the same order in which ControlTabUpdate
    /// reads them. Rows hidden during the fill are skipped. Map, position, icon selection and the
    /// lock program are always written. Requires Hba to be set.
    /// </summary>
    public void Save()
    {
        // map
        m_hba.WriteText(StringTable.Get(7040), ListBoxMap.SelectedValue);

        // position
        string posx = TextBoxPosX.Text.Trim().ToLower();
        // Input is trimmed and lowercased, and a fixed string is appended unless the text already
        // ends with the checked string; empty input is saved as that appended string alone.
        if (!posx.EndsWith(StringTable.Get(7052)))
            posx += StringTable.Get(7060);
        m_hba.WriteText(StringTable.Get(7068), posx);
        // Y gets the same trimming, lowercasing and suffix check as X.
        string posy = TextBoxPosY.Text.Trim().ToLower();
        if (!posy.EndsWith(StringTable.Get(7080)))
            posy += StringTable.Get(7088);
        m_hba.WriteText(StringTable.Get(7096), posy);

        // size
        if (ConfigRowSize.Visible)
            m_hba.WriteText(StringTable.Get(7108), IntegerWidth.IntValue + string.Empty);

        // icon
        m_hba.WriteText(StringTable.Get(7122), ListBoxSmartIcon.SelectedValue);
        // Chooser pictures are written only when the lowercased selection matches one fixed value;
        // otherwise the stored picture keys are left untouched.
        if (ListBoxSmartIcon.SelectedValue.ToLower() == StringTable.Get(7152))
        {
            // Relies on the structure that AddIconChooser builds; any other child in the
            // placeholder would make this cast fail with InvalidCastException.
            foreach (UserControls_Config_ConfigSubRowControl configSubRow in PlaceHolderIconChooser.Controls)
            {
                UserControls_Config_IconChooserControl iconChooser = (UserControls_Config_IconChooserControl)configSubRow.FindControl(StringTable.Get(7168)).Controls[0];
                m_hba.WriteText(iconChooser.Filename, iconChooser.Picture);
            }
        }

        // hide
        if (ConfigRowHide.Visible)
        {
            // Adding a bool to string.Empty gives "True" or "False", and the negation undoes the
            // inversion applied when reading.
            m_hba.WriteText(StringTable.Get(7208), (!BoolShowInScenes.BoolValue) + string.Empty);
            m_hba.WriteText(StringTable.Get(7244), (!BoolShowInGroups.BoolValue) + string.Empty);
            m_hba.WriteText(StringTable.Get(7280), (!BoolShowInAttendSim.BoolValue) + string.Empty);

            // An unchecked attend-sim box also writes one extra fixed key and value; a checked box
            // leaves that key as it was.
            if (!BoolShowInAttendSim.BoolValue)
            {
                m_hba.WriteText(StringTable.Get(7322), StringTable.Get(7344));
            }
        }

        // pda
        if (ConfigRowPDA.Visible)
            m_hba.WriteText(StringTable.Get(7358), (!BoolShowOnPda.BoolValue) + string.Empty);

        // single click program
        if (ConfigRowSingleClick.Visible)
        {
            // The program text is trimmed before writing, and the use-default flag is written as
            // "True" or "False".
            Hba.WriteText(StringTable.Get(7388), PrgEditSingleClick.Program.Trim());
            Hba.WriteText(StringTable.Get(7422), BoolSingleClickUseDefault.BoolValue.ToString());
        }

        // smart icon program
        Hba.WriteText(StringTable.Get(7468), PrgEditLockSmartIcon.Program);
    }

    /// <summary>
    /// Postback handler for the list's selection change; it delegates to the shared routine that
    /// InsertSmartIcon also calls after filling the list.
    /// </summary>
    protected void ListBoxSmartIcon_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        ListBoxSmartIcon_SelectedIndexChanged();
    }

    private void ListBoxSmartIcon_SelectedIndexChanged()
    {
        // The lowercased selection is compared with one fixed value to decide whether the chooser
        // rows or the info block is shown.
        bool isPictureType = ListBoxSmartIcon.SelectedValue.ToLower() == StringTable.Get(7508);
        // SmartIconHelper builds the preview URL from the accessor and the raw selected value,
        // whatever the selection is.
        ImageSmartIcon.ImageUrl = SmartIconHelper.CreatePreviewSmartIconUrl(Hba, ListBoxSmartIcon.SelectedValue);
        // Exactly one of the info block and the chooser placeholder is visible at a time.
        DivSmartIconInfo.Visible = !isPictureType;
        PlaceHolderIconChooser.Visible = isPictureType;
    }
}
