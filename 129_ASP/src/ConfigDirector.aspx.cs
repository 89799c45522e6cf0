/*
 * Builds the configuration page for one director entry, which is chosen by the URL-decoded
 * entryname query value and kept in a house-base folder under Actors/Directors. Page_Init runs on
 * every request, including postbacks. It loads stored values into the controls, using a default
 * for each missing key, and hides the rows whose keys do not exist. SaveClicked is hooked to the
 * master page's save event. It saves the sub-tabs first, then writes this page's fields, clamps
 * the limits and the current value, and pulls stored presets into range. Row visibility chosen at
 * Init is what later decides which keys Save writes. A changed cooling mode can instead keep the
 * page open and hand the choice to ButtonIsCoolingAll_OnClick or ButtonIsCoolingSingle_OnClick.
 */
using System;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Collections.Generic;
using System.Web;
using System.IO;
using Resources;
using InterfacesAndClasses;
using HouseBaseData;
using HouseBaseData.Sensors;
using HouseBaseData.Actors;

public partial class Panels_Computer_Assistants_SetDirector_ConfigDirector : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Stays null unless the query string carries a non-empty entryname; otherwise it holds the
    /// decoded value.
    /// </summary>
    private string _entryname = null;
    /// <summary>
    /// Store access for the director's folder; both sub-tabs and this page read and write through
    /// it.
    /// </summary>
    private HouseBaseAccess _hba;
    /// <summary>
    /// Opened on the same folder as _hba, and used for the director-specific keys such as eco mode,
    /// cooling, area and temperature.
    /// </summary>
    private HBDirector _hbDirector;

    /// <summary>
    /// Gives a typed view of the current request's profile by casting Context.Profile.
    /// </summary>
    new protected System.Web.Profile.DefaultProfile Profile
    {
        get { return ((System.Web.Profile.DefaultProfile)(this.Context.Profile)); }
    }

    /// <summary>
    /// Casts the running application object to the site's global.asax type.
    /// </summary>
    new protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }

    /// <summary>
    /// Hides the base Master so that the config master's save flags, save event and Back are
    /// reachable without casting.
    /// </summary>
    public new ASP.masterpages_config_master Master
    {
        get { return (ASP.masterpages_config_master)base.Master; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // Save should not navigate or show a message by itself, because SaveClicked decides
        // whether to call Master.Back or to show a confirm script.
        Master.DoNotRedirectAfterSave = true;
        Master.DontShowMessageOnSave = true;
        Master.SaveClicked += new EventHandler(SaveClicked);

        if (Request.QueryString["entryname"] != null && !String.IsNullOrEmpty(Request.QueryString["entryname"]))
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);

        // The folder path is checked by CombineWithinFolder before any store access is opened on
        // it.
        _hba = new HouseBaseAccess(CombineWithinFolder(Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Directors"), this._entryname));
        _hbDirector = new HBDirector(this._hba.HauseBasePath);

        this.ConfigRowCustomParameters.HouseBaseAccess = this._hba;
        this.ConfigTabCustomParameters.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(this._hba);
        this.ConfigTabCommon.Hba = this._hba;
        this.ConfigTabVisu.Hba = this._hba;
        this.ConfigTabPrg.Hba = this._hba;
        this.ConfigTabInterface.Hba = this._hba;
        this.ConfigTabFunctionDesc.Hba = this._hba;

        this.ConfigTabDiretor.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(this._hba);

        // For standard input controls such as these text boxes, posted values are loaded after
        // Init, so a postback keeps the user's edits rather than these stored values.
        TextBoxShortDesc.Text = this._hba.ReadText("ShortDescription", String.Empty);

        DirectorValue.Caption = this._hba.ReadText("ActPreset", String.Empty);
        DirectorValue.SlowSteps = this._hba.ReadFloatText("SlowSteps", 0.1f);
        DirectorValue.FastSteps = this._hba.ReadFloatText("FastSteps", 1.0f);
        DirectorValue.Unit = this._hba.ReadText("Unit", String.Empty);
        float _minValue = this._hba.ReadFloatText("MinValue", 0.0f);
        float _maxValue = this._hba.ReadFloatText("MaxValue", 999.0f);
        // Defaults apply when a key is missing, for example a range of 0 to 999 and a current
        // value of 0.
        float _procValue = this._hba.ReadFloatText("ProcValue", 0.0f);

        DirectorValue.MinValue = _minValue;
        DirectorValue.MaxValue = _maxValue;

        // The stored value is clamped into the range for display only: with min 0, max 999 and
        // ProcValue 1200, the control shows 999.
        if (_procValue < _minValue)
            _procValue = _minValue;

        if (_procValue > _maxValue)
            _procValue = _maxValue;

        DirectorValue.Value = _procValue.ToString();

        // Users without the DirectorPresets_Edit right never see the presets button.
        if (!SecurityHelper.HasRight("DirectorPresets_Edit", null))
        {
            ButtonPresets.Visible = false;
        }

        TextBoxUnit.Text = this._hba.ReadText("Unit", String.Empty);

        // The EIS row is shown only for entries that already have the key, and SaveClicked then
        // writes the key only in that case.
        if (!this._hba.ExistsText("EISDataType"))
            ConfigRowEISDataType.Visible = false;
        else
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxEISDataType, this._hba.ReadText("EISDataType", String.Empty));

        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxValueFormat, this._hba.ReadText("ValueFormat", "0.0"));

        // These limit editors are filled from the stored text again, not from the clamped local
        // values above.
        FloatMinValue.FloatValue = this._hba.ReadFloatText("MinValue", 0.0f);
        FloatMaxValue.FloatValue = this._hba.ReadFloatText("MaxValue", 999.0f);
        FloatFastSteps.FloatValue = this._hba.ReadFloatText("FastSteps", 1.0f);
        FloatSlowSteps.FloatValue = this._hba.ReadFloatText("SlowSteps", 0.1f);

        if (!this._hba.ExistsText("Rule_Input"))
            this.ConfigRowRuleInput.Visible = false;
        else
        {
            PrgRuleInput.Program = this._hba.ReadText("Rule_Input", String.Empty);
            PrgRuleInput.PrgReturnType = "float";
        }

        if (!this._hba.ExistsText("Rule_Output"))
            this.ConfigRowRuleOutput.Visible = false;
        else
        {
            PrgRuleOutput.Program = this._hba.ReadText("Rule_Output", String.Empty);
            PrgRuleOutput.PrgReturnType = "float";
        }

        // The DirectorLocal, NonEcoMode, IsCooling and TemperatureAdjustment rows follow the same
        // pattern: a missing key hides the row, and a hidden row suppresses its write in
        // SaveClicked.
        if (!_hbDirector.ExistsText("DirectorLocal"))
        {
            this.ConfigRowLocalFunction.Visible = false;
        }
        else
        {
            this.BoolLocal.BoolValue = this._hbDirector.ReadBooleanText("DirectorLocal", false);
        }

        if (!_hbDirector.ExistsText("NonEcoMode"))
        {
            this.ConfigRowNonEcoMode.Visible = false;
        }
        else
        {
            // The store keeps the inverse flag, so a stored NonEcoMode of true (also the default)
            // shows eco mode as off.
            this.BoolEcoMode.BoolValue = !this._hbDirector.ReadBooleanText("NonEcoMode", true);
            this.EcoModeDiv.Attributes["class"] = "ecoModeDiv " + (this.BoolEcoMode.BoolValue ? "ecoMode" : "nonEcoMode");
            // On the client, the div's ecoMode or nonEcoMode class is swapped on a button click,
            // using the src parameter Pressed, so the styling follows the toggle without a
            // postback.
            this.BoolEcoMode.ClientClickScript = "if($(this).attr('id').endsWith('ButtonOff_ImageButton')){if(extractParam($(this).attr('src'), 'Pressed') == 1){$('.ecoModeDiv').removeClass('ecoMode').addClass('nonEcoMode');}}else{if(extractParam($(this).attr('src'), 'Pressed') == 1){$('.ecoModeDiv').removeClass('nonEcoMode').addClass('ecoMode');}}";
        }

        // With automatic cooling the state is only shown as a label; the IsCooling row is hidden,
        // so SaveClicked skips the whole cooling branch.
        if(this._hbDirector.ReadBooleanText("IsAutoCooling", false))
        {
            this.ConfigSubRowIsCooling.Visible = false;
            this.LabelIsAutoCooling.Text = this._hbDirector.ReadBooleanText("IsCooling", false) ? Resource.CONFIG_DIRECTOR_AUTOCOOLING_COOLING_ON : Resource.CONFIG_DIRECTOR_AUTOCOOLING_COOLING_OFF;
        }
        else
        {
            this.ConfigSubRowIsAutoCooling.Visible = false;

            if (!this._hbDirector.ExistsText("IsCooling"))
            {
                this.ConfigSubRowIsCooling.Visible = false;
            }
            else
            {
                this.BoolIsCooling.BoolValue = this._hbDirector.ReadBooleanText("IsCooling", false);
            }
        }

        // The row depends on TemperatureAdjustment, but the value it shows and saves is
        // TemperatureSet.
        if (!_hbDirector.ExistsText("TemperatureAdjustment"))
        {
            this.ConfigSubRowTemperatureSet.Visible = false;
        }
        else
        {
            this.TextBoxTemperatureSet.Text = _hbDirector.ReadText("TemperatureSet", "", false);
        }

        this.TextBoxArea.Text = this._hbDirector.Area;

        InitMeteo();
        InitGraphics();

        this.ConfigTabShare.Node = this._hbDirector;

        ASP.usercontrols_button_ascx l = ButtonJumpToEcology;
        // Appends to any existing client handler; the trailing return false stops the button's own
        // postback, so the confirm function controls what happens next.
        l.OnClientClick += "altavioConfirm(this, '" + Resource.CONFIG_DIRECTOR_CONFIRM_ENEGRY_NAVIGATION + "'); return false;";
    }

    /// <summary>
    /// Returns basePath combined with entryName, but first resolves both to full paths and requires
    /// the result to lie inside basePath. For example, an entry name of ..\x resolves to the Actors
    /// folder, which does not start with the Directors prefix, so the request ends with HTTP 400.
    /// The trailing separator stops a sibling folder such as DirectorsX from passing the prefix
    /// test.
    /// </summary>
    private static string CombineWithinFolder(string basePath, string entryName)
    {
        string combined = Path.Combine(basePath, entryName);
        string fullBase = Path.GetFullPath(basePath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(combined);

        if (!fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase))
            throw new HttpException(400, "Invalid entry name.");

        return combined;
    }

    /// <summary>
    /// Shows the linked meteo entry's display name, or takes the meteo row out of the page when
    /// there is no link.
    /// </summary>
    private void InitMeteo()
    {
        string linkMeteo = this._hba.ReadText("LinkMeteo", String.Empty);

        if (string.IsNullOrEmpty(linkMeteo))
        {
            // The row is removed from the control tree instead of hidden, so it is not rendered at
            // all. Mono's ScriptManager still renders its update panel (registered at Init) into an
            // asynchronous postback's answer while the panel updates always, and the page, which
            // has no such panel, then drops the whole answer.
            this.ConfigRowMeteo.Parent.Controls.Remove(ConfigRowMeteo);
            // With the row gone, the update panel only refreshes when triggered instead of on
            // every async postback.
            this.UpdatePanelConfigMeteo.UpdateMode = UpdatePanelUpdateMode.Conditional;
            return;
        }

        HBMeteo hbMeteo = HBMeteo.FindByEntryName(linkMeteo);
        this.TextBoxMeteo.Text = hbMeteo.DisplayName;
    }

    /// <summary>
    /// Adds one thumbnail row for each .gif file in the entry's Graphics folder; the tab stays
    /// hidden unless at least one such file is found.
    /// </summary>
    private void InitGraphics()
    {
        this.ConfigTabGraphics.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(this._hba);

        this.ConfigTabGraphics.Visible = false;

        if (!Directory.Exists(Path.Combine(this._hba.HauseBasePath, "Graphics")))
            return;

        foreach (string i in Directory.GetFiles(Path.Combine(this._hba.HauseBasePath, "Graphics")))
        {
            if (i.ToLower().EndsWith(".gif"))
            {
                this.ConfigTabGraphics.Visible = true;

                UserControls_Config_ConfigRowControl row = (UserControls_Config_ConfigRowControl)Page.LoadControl("~/UserControls/Config/ConfigRowControl.ascx");

                // The first three characters of the file name are dropped, so 01_Living.gif gets
                // the title Living.
                row.Title = System.IO.Path.GetFileNameWithoutExtension(i).Substring(3);
                System.Web.UI.WebControls.Image img = new System.Web.UI.WebControls.Image();
                // The thumbnail page receives the encoded full file path and a 500x480 box.
                img.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + Visi2Helper.UrlEncode(i) + "&Width=500&Height=480";
                img.AlternateText = row.Title;
                row.FindControl("placeHolderContent").Controls.Add(img);
                this.PlaceHolderGraphics.Controls.Add(row);
            }
        }
    }

    /// <summary>
    /// The sub-tabs save first; this page's own keys, custom parameters and the cooling handling
    /// follow.
    /// </summary>
    private void SaveClicked(object sender, EventArgs e)
    {
        // Save ALL controls in ALL tabs
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabShare.Save();
        ConfigTabFunctionDesc.Save();

        _hba.WriteText("ShortDescription", TextBoxShortDesc.Text);
        _hba.WriteText("Unit", TextBoxUnit.Text);
        _hbDirector.Area = TextBoxArea.Text;

        if (ConfigRowEISDataType.Visible)
            _hba.WriteText("EISDataType", ListBoxEISDataType.SelectedValue);

        // The old format is read before it is overwritten, so that the stored icon width is
        // recalculated only when the format changes.
        bool refreshSmartIcons = !this._hba.ReadText("ValueFormat", "0.0").Equals(ListBoxValueFormat.SelectedValue);
        _hba.WriteText("ValueFormat", ListBoxValueFormat.SelectedValue);
        if (refreshSmartIcons)
            UpdateSmartIconWidth(ListBoxValueFormat.SelectedValue);

        // Runs only when the eco toggle differs from the stored mode. The limits entered on the
        // page are then replaced: 18 to 23 for eco and 18 to 28 otherwise.
        if (this.ConfigRowNonEcoMode.Visible && this._hbDirector.ReadBooleanText("NonEcoMode", true) != !this.BoolEcoMode.BoolValue)
        {
            this._hbDirector.WriteBooleanText("NonEcoMode", !this.BoolEcoMode.BoolValue);
            FloatMinValue.FloatValue = 18;
            FloatMaxValue.FloatValue = this.BoolEcoMode.BoolValue ? 23 : 28;
        }

        _hba.WriteText("MinValue", FloatMinValue.FloatValue.ToString());

        // A maximum below the minimum is raised to it; with min 20 and max 15, both are stored as
        // 20.
        if (FloatMaxValue.FloatValue < FloatMinValue.FloatValue)
        {
            FloatMaxValue.FloatValue = FloatMinValue.FloatValue;
        }

        _hba.WriteText("MaxValue", FloatMaxValue.FloatValue.ToString());

        // The current value is clamped to the limits just written; with limits of 18 to 23, a
        // value of 30 is stored as 23.
        float value = float.Parse(DirectorValue.Value);

        if (value < FloatMinValue.FloatValue)
            value = FloatMinValue.FloatValue;
        else if (value > FloatMaxValue.FloatValue)
            value = FloatMaxValue.FloatValue;

        _hba.WriteText("ProcValue", value.ToString());

        // Must run after MinValue and MaxValue are written, because it reads the limits back from
        // the store.
        UpdatePresets();

        _hba.WriteText("FastSteps", FloatFastSteps.FloatValue.ToString());
        _hba.WriteText("SlowSteps", FloatSlowSteps.FloatValue.ToString());

        if (this.ConfigRowRuleInput.Visible)
            _hba.WriteText("Rule_Input", PrgRuleInput.Program);

        if (this.ConfigRowRuleOutput.Visible)
            _hba.WriteText("Rule_Output", PrgRuleOutput.Program);

        if (this.ConfigRowLocalFunction.Visible)
        {
            // The flag is written as the text 1 or 0.
            _hbDirector.WriteText("DirectorLocal", this.BoolLocal.BoolValue ? "1" : "0", false);
        }

        // A blank temperature text leaves the stored TemperatureSet unchanged.
        if (this.ConfigSubRowTemperatureSet.Visible && !string.IsNullOrWhiteSpace(this.TextBoxTemperatureSet.Text))
        {
            _hbDirector.WriteText("TemperatureSet", this.TextBoxTemperatureSet.Text, false);
        }

        this.ConfigRowCustomParameters.Save();

        if (this.ConfigSubRowIsCooling.Visible)
        {
            bool multipleCoolingDevices = false;

            // Other directors are searched only when this director's cooling flag actually
            // changed. The search stops at the first other director that has an IsCooling key.
            if (this.BoolIsCooling.BoolValue != this._hbDirector.ReadBooleanText("IsCooling", false))
            {
                this._hbDirector.WriteBooleanText("IsCooling", this.BoolIsCooling.BoolValue);

                foreach (HBDirector director in HBDirector.FindAll())
                {
                    if (this._hbDirector.HouseBasePathComparable == director.HouseBasePathComparable)
                        continue;

                    if (director.ExistsText("IsCooling"))
                    {
                        multipleCoolingDevices = true;
                        break;
                    }
                }
            }

            if (multipleCoolingDevices)
            {
                string warning = Resource.CONFIG_DIRECTOR_COOLING_MODE_UPDATE_ALL;
                // Instead of going back, a confirm script is registered and given the image-button
                // IDs of both cooling buttons, so the page stays open until one of them posts
                // back.
                string script = "confirmRestart('" + this.ButtonIsCoolingAll.ClientID + "_ImageButton', '" + warning + "', '" + this.ButtonIsCoolingSingle.ClientID + "_ImageButton');";
                System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), "confirmRestart", script, true);
            }
            else
            {
                Master.Back();
            }
        }
        else
        {
            Master.Back();
        }
    }

    /// <summary>
    /// Clamps each stored preset's P_ProcValue into the stored MinValue to MaxValue range and
    /// writes back only the presets that moved. If any moved, one alert is shown.
    /// </summary>
    private void UpdatePresets()
    {
        float _minValue = this._hba.ReadFloatText("MinValue", 0.0f);
        float _maxValue = this._hba.ReadFloatText("MaxValue", 999.0f);

        bool adjusted = false;

        HBNode _presets = new HBNode(Path.Combine(this._hba.HauseBasePath, "Presets"));
        _presets.MakePath();

        foreach (HBNode _preset in _presets.SubNodes)
        {
            // A preset without a value counts as 0, so with a minimum of 18 it is written as 18.
            float _value = _preset.ReadFloatText("P_ProcValue", 0.0f);

            if (_value < _minValue)
            {
                adjusted = true;
                _value = _minValue;
                _preset.WriteText("P_ProcValue", _value.ToString(), false);
            }

            if (_value > _maxValue)
            {
                adjusted = true;
                _value = _maxValue;
                _preset.WriteText("P_ProcValue", _value.ToString(), false);
            }
        }

        if (adjusted)
            ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "alert2", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_DIRECTOR_PRESETS_ADJUSTED) + "');", true);
    }

    /// <summary>
    /// The width is 30 plus 10 for each format character other than dots and commas, so 0.00 gives
    /// 3 characters and a width of 60. An empty format is treated as 0.0, giving 50.
    /// </summary>
    private void UpdateSmartIconWidth(string valueFormat)
    {
        if (string.IsNullOrEmpty(valueFormat))
        {
            valueFormat = "0.0";
        }

        int charCount = valueFormat.Replace(".", string.Empty).Replace(",", string.Empty).Length;
        int width = 30 + charCount * 10;

        this._hba.WriteText("Width", width.ToString());
    }

    /// <summary>
    /// Loads the presets page in the current iframe and passes this entry and the current URL as
    /// BackAds so the target can return here.
    /// </summary>
    protected void ButtonPresetsClicked(object sender, EventArgs e)
    {
        string link = "/Visi2/Panels/Computer/Assistants/SetDirector/ConfigPresets.aspx";
        link += "?entryname=" + Visi2Helper.UrlEncode(this._hba.EntryName);
        link += "&BackAds=" + Visi2Helper.UrlEncode(this.Request.Url.AbsoluteUri);

        // RegisterStartupScript is called with an empty key; ButtonConfigMeteoClicked uses the
        // same pattern.
        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + link + "');", true);
    }

    protected void ButtonConfigMeteoClicked(object sender, EventArgs e)
    {
        // The meteo config page comes from the popup table and is opened for the linked meteo
        // entry.
        string link = PopUpInfo.Get(PopUpType.Meteo).ConfigPage;
        link += "?entryname=" + Visi2Helper.UrlEncode(this._hba.ReadText("LinkMeteo", string.Empty));
        link += "&BackAds=" + Visi2Helper.UrlEncode(this.Request.Url.AbsoluteUri);

        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + link + "');", true);
    }

    /// <summary>
    /// Keeps the cooling change on this director only and just leaves the page.
    /// </summary>
    protected void ButtonIsCoolingSingle_OnClick(object sender, EventArgs e)
    {
        Master.Back();
    }

    /// <summary>
    /// Copies this director's stored IsCooling, already written by the earlier save, to every other
    /// director that has an IsCooling key. Each of them also gets IsHeating set to the opposite
    /// value.
    /// </summary>
    protected void ButtonIsCoolingAll_OnClick(object sender, EventArgs e)
    {
        bool isCooling = this._hbDirector.ReadBooleanText("IsCooling", false);

        foreach (HBDirector director in HBDirector.FindAll())
        {
            if (this._hbDirector.HouseBasePathComparable == director.HouseBasePathComparable)
                continue;

            if(director.ExistsText("IsCooling"))
            {
                director.WriteBooleanText("IsCooling", isCooling);
                director.WriteBooleanText("IsHeating", !isCooling);
            }
        }

        Master.Back();
    }

    protected void ButtonJumpToEcology_OnClick(object sender, EventArgs e)
    {
        // BackAds uses the raw URL here, while the presets and meteo handlers use the absolute
        // URI.
        string link = this.Page.ResolveUrl("~") + "/Panels/Computer/Assistants/Ecology/Ecology.aspx";
        link += "?BackAds=" + Visi2Helper.UrlEncode(this.Request.RawUrl);

        ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "showEcologyPage", "top.setUrlOfCurrentIframe('" + link + "');", true);
    }
}
