/*
 * Loads and saves the settings of one indicator entry kept under the house base's
 * Actors/Indicators folder. Page_Init reads the entry name from the query string, makes sure it
 * stays inside that folder, and opens one HouseBaseAccess on it. It hands that same instance to
 * every config tab and fills the page's own controls from stored keys. When the master page raises
 * SaveClicked, each tab saves through that instance and the page writes its own keys back. The
 * stored MultiRule flag decides whether rules and colours 2 to 6 are shown, loaded and saved.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;

using InterfacesAndClasses;
using InterfacesAndClasses2;

public class Panels_Computer_Assistants_SetIndicator_ConfigIndicator: Visi2PageBase
{
    #region Controls

    /// <summary>
    /// The editor fields hold the values read from and written to the store, while the ConfigRow
    /// fields are the rows whose Title and Visible the code changes.
    /// </summary>
    protected ASP.usercontrols_config_configtabcommoncontrol_ascx ConfigTabCommon;
    protected ASP.usercontrols_config_integercontrol_ascx IntegerInterval;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowInterval;
    protected ASP.usercontrols_config_integercontrol_ascx IntegerBlinkTimeInSec;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowBlinkTimeInSec;
    protected System.Web.UI.WebControls.TextBox TextBoxSetValue;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSetValue;
    protected ASP.usercontrols_config_colorcontrol_ascx ColorIndicator;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowColor;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgRule;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowRule;
    protected ASP.usercontrols_config_colorcontrol_ascx ColorIndicator2;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowColor2;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgRule2;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowRule2;
    protected ASP.usercontrols_config_colorcontrol_ascx ColorIndicator3;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowColor3;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgRule3;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowRule3;
    protected ASP.usercontrols_config_colorcontrol_ascx ColorIndicator4;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowColor4;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgRule4;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowRule4;
    protected ASP.usercontrols_config_colorcontrol_ascx ColorIndicator5;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowColor5;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgRule5;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowRule5;
    protected ASP.usercontrols_config_colorcontrol_ascx ColorIndicator6;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowColor6;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgRule6;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowRule6;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgBlinkRule;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowBlinkRule;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabIndicator;
    protected ASP.usercontrols_config_configtabvisualisationcontrol_ascx ConfigTabVisu;
    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
    protected ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx ConfigTabFunctionDesc;

    #endregion

    #region Properties

    /**************************************************************************************/
    /// <summary>
    /// Get current profile
    /// </summary>
    /// <value>The current profile</value>
    /**************************************************************************************/
    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile) Context.Profile; }
    }

    /**************************************************************************************/
    /// <summary>
    /// Get current application
    /// </summary>
    /// <value>The current application</value>
    /**************************************************************************************/
    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    /**************************************************************************************/
    /// <summary>
    /// Get current master page
    /// </summary>
    /// <value>The current master page</value>
    /**************************************************************************************/
    public new ASP.masterpages_config_master Master
    {
        // Hides the base Master with a typed cast so the SaveClicked event of this master page can
        // be subscribed in Page_Init.
        get { return (ASP.masterpages_config_master)base.Master; }
    }

    #endregion

    /// <summary>
    /// Decoded entry name from the query string, and the store opened on it in Page_Init;
    /// SaveClicked writes through the same _hba on the same request.
    /// </summary>
    private string _entryname;
    private HouseBaseAccess _hba;

    /// <summary>
    /// Runs on every request, including postbacks. It builds the store and fills every control
    /// before the save handler can run.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        Master.SaveClicked += SaveClicked;

        // The entry name is decoded only when the query parameter is present and non-empty;
        // otherwise _entryname keeps its default.
        if (!string.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
        }

        // The combined path is resolved and checked before any store is opened. For example, an
        // entry name like "..\Other" resolves outside Indicators and ends the request with HTTP
        // 400.
        string indicatorsFolder = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Indicators");
        string entryPath = Path.Combine(indicatorsFolder, _entryname);
        if (!IsInsideFolder(indicatorsFolder, entryPath))
        {
            throw new HttpException(400, "Invalid entry name");
        }

        // This single instance is shared. Each tab gets it below, so every tab's Save and the
        // page's own writes go to the same entry.
        _hba = new HouseBaseAccess(entryPath);

        ConfigTabCommon.Hba = _hba;
        ConfigTabVisu.Hba = _hba;
        ConfigTabPrg.Hba = _hba;
        ConfigTabInterface.Hba = _hba;
        ConfigTabFunctionDesc.Hba = _hba;

        ConfigTabIndicator.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        // 20000 and 0 are the values shown when the entry has no stored Interval or
        // BlinkTimeInSec.
        IntegerInterval.IntValue = _hba.ReadIntegerText("Interval", 20000);
        IntegerBlinkTimeInSec.IntValue = _hba.ReadIntegerText("BlinkTimeInSec", 0);

        // The TextBox is filled during Init, before posted form data is applied. On a postback the
        // user's typed value replaces this one, so SaveClicked sees the edit rather than the
        // stored text.
        TextBoxSetValue.Text = _hba.ReadText("SetValue", string.Empty);
        PrgBlinkRule.Program = _hba.ReadText("BlinkRule", string.Empty);
        // Both the blink rule and the main rule editors are told to expect programs returning
        // bool.
        PrgBlinkRule.PrgReturnType = "bool";
        PrgRule.Program = _hba.ReadText("Rule", string.Empty);
        PrgRule.PrgReturnType = "bool";
        ColorIndicator.Color = _hba.ReadText("Color", string.Empty);
        // With MultiRule true, the first row is renamed "Farbe 1"/"Regel 1" so it reads as the
        // first of six numbered colour and rule pairs, and rules and colours 2 to 6 are loaded.
        if (_hba.ReadBooleanText("MultiRule", "false"))
        {
            ConfigRowColor.Title = "Farbe 1";
            ConfigRowRule.Title = "Regel 1";
            PrgRule2.Program = _hba.ReadText("Rule2", string.Empty);
            PrgRule2.PrgReturnType = "bool";
            ColorIndicator2.Color = _hba.ReadText("Color2", string.Empty);
            PrgRule3.Program = _hba.ReadText("Rule3", string.Empty);
            PrgRule3.PrgReturnType = "bool";
            ColorIndicator3.Color = _hba.ReadText("Color3", string.Empty);
            PrgRule4.Program = _hba.ReadText("Rule4", string.Empty);
            PrgRule4.PrgReturnType = "bool";
            ColorIndicator4.Color = _hba.ReadText("Color4", string.Empty);
            PrgRule5.Program = _hba.ReadText("Rule5", string.Empty);
            PrgRule5.PrgReturnType = "bool";
            ColorIndicator5.Color = _hba.ReadText("Color5", string.Empty);
            PrgRule6.Program = _hba.ReadText("Rule6", string.Empty);
            PrgRule6.PrgReturnType = "bool";
            ColorIndicator6.Color = _hba.ReadText("Color6", string.Empty);
        }
        else
        {
            // With MultiRule false, only the rows for pairs 2 to 6 are hidden. Their editors are
            // left unfilled, and SaveClicked skips their keys.
            ConfigRowColor2.Visible = false;
            ConfigRowColor3.Visible = false;
            ConfigRowColor4.Visible = false;
            ConfigRowColor5.Visible = false;
            ConfigRowColor6.Visible = false;

            ConfigRowRule2.Visible = false;
            ConfigRowRule3.Visible = false;
            ConfigRowRule4.Visible = false;
            ConfigRowRule5.Visible = false;
            ConfigRowRule6.Visible = false;
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Appending one separator to the trimmed base makes the check ask for a real child path. With
    /// base C:\H\Actors\Indicators, the path C:\H\Actors\Indicators\Lamp passes.
    /// C:\H\Actors\IndicatorsOld fails, because it lacks the separator after "Indicators". The
    /// comparison ignores case.
    /// </summary>
    private static bool IsInsideFolder(string baseFolder, string path)
    {
        string fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(path);
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// Tabs save first, then the page writes its own keys. Every write goes through the shared _hba
    /// opened in Page_Init.
    /// </summary>
    private void SaveClicked(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();

        // The store takes text, so the integer values are turned into strings by concatenation.
        _hba.WriteText("Interval", IntegerInterval.IntValue + string.Empty);
        _hba.WriteText("BlinkTimeInSec", IntegerBlinkTimeInSec.IntValue + string.Empty);

        _hba.WriteText("SetValue", TextBoxSetValue.Text);
        _hba.WriteText("BlinkRule", PrgBlinkRule.Program);
        _hba.WriteText("Color", ColorIndicator.Color);
        _hba.WriteText("Rule", PrgRule.Program);
        // MultiRule is read again from the store at save time rather than remembered from Init.
        // When it is false, any stored Rule2 to Rule6 and Color2 to Color6 values are left
        // untouched.
        if (_hba.ReadBooleanText("MultiRule", "false"))
        {
            _hba.WriteText("Color2", ColorIndicator2.Color);
            _hba.WriteText("Rule2", PrgRule2.Program);
            _hba.WriteText("Color3", ColorIndicator3.Color);
            _hba.WriteText("Rule3", PrgRule3.Program);
            _hba.WriteText("Color4", ColorIndicator4.Color);
            _hba.WriteText("Rule4", PrgRule4.Program);
            _hba.WriteText("Color5", ColorIndicator5.Color);
            _hba.WriteText("Rule5", PrgRule5.Program);
            _hba.WriteText("Color6", ColorIndicator6.Color);
            _hba.WriteText("Rule6", PrgRule6.Program);
        }
    }
}
