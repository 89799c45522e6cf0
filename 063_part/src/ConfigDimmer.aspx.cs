/*
 * Shows and saves the settings of one dimmer entry named by the "entryname" query string.
 * Page_Init confines the entry to the dimmer folder and hands one node accessor to the config
 * tabs. It then reads each optional setting into its editor and hides the row of any setting the
 * node lacks. SaveClicked runs on the master page's save event; it lets each tab save and then
 * writes back only the settings whose rows are still visible. Values are converted between stored
 * raw or fractional units and the percent sliders on the way in and out.
 */
using HouseBaseData;
using HouseBaseData.Actors;
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using ControlELement = UserControls_AnimatedListElements.ControlELement;

public partial class Panels_Computer_Assistants_SetDimmer_ConfigDimmer : Visi2PageBase
{
    /// <summary>
    /// Decoded entry name; it stays null when the query parameter is missing or empty.
    /// </summary>
    string _entryname; 
    /// <summary>
    /// Main accessor for the dimmer node; it is shared with the tabs and used for every read and
    /// write on this page except the group/local flags.
    /// </summary>
    InterfacesAndClasses.HouseBaseAccess _hba;
    /// <summary>
    /// Second accessor on the same node path, used only to read whether the central and local
    /// function settings exist and what they hold.
    /// </summary>
    HouseBaseData.Actors.HBDimmer _hbDimmer;

    #region Property
    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    public ASP.masterpages_config_master Master
    {
        get { return (ASP.masterpages_config_master)base.Master; }
    }
    #endregion

    protected void Page_Init(object sender, EventArgs e)
    {
        // Subscribing here, on every request, is what makes SaveClicked run when the master page's
        // save button posts back.
        this.Master.SaveClicked += new EventHandler(SaveClicked);

        if (!String.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
        }

        // GetDimmerPath throws a 404 HttpException when the entry name resolves outside the dimmer
        // folder, so no accessor is built for such a request.
        _hba = new InterfacesAndClasses.HouseBaseAccess(GetDimmerPath(_entryname));
        _hbDimmer = new HBDimmer(_hba.HauseBasePath);

        // All tabs share this one accessor, so their Save calls in SaveClicked write to the same
        // node.
        ConfigTabCommon.Hba= _hba;
        ConfigTabVisu.Hba = _hba;
        ConfigTabPrg.Hba = _hba;
        ConfigTabInterface.Hba = _hba;
        ConfigTabFunctionDesc.Hba = _hba;

        ConfigTabDimmer.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        //Init Fade options
        if (!_hba.ExistsText("DoNotFade"))
        {
            // A hidden row also keeps SaveClicked from writing DoNotFade.
            ConfigRowDotNotFade.Visible = false;
        }
        else
        {
            // The stored flag is inverted for display: DoNotFade true shows fading as off.
            BoolFading.BoolValue = !_hba.ReadBooleanText("DoNotFade", "false");
        }

        //Init AutoOffSpeed
        IntAutoOffSpeed.IntValue = _hba.ReadIntegerText("AutoOffSpeed", 250);

        //Init MinMaxValues
        if (!_hba.ExistsText("MinValue") && !_hba.ExistsText("MaxValue"))
        {
            // The row stays visible if only one of the two keys exists.
            ConfigRowMinMaxValue.Visible = false;
        }
        else
        {
            // Stored raw values run 0–255 and are shown as a percent rounded down. For example,
            // 128 gives floor(12800/255) = 50, and saving 50 with ceiling gives 127.5 → 128, so
            // the value survives a round trip.
            int j = (int)Math.Floor((double)_hba.ReadIntegerText("MinValue", 0) * 100 / 255);
            IntMinValue.ActualVal = (float)j;

            int w = (int)Math.Floor((double)_hba.ReadIntegerText("MaxValue", 255) * 100 / 255);
            IntMaxValue.ActualVal = (float)w;
        }

        // If none of the three dimmer keys exists, the central, local and green-switch rows are
        // all hidden.
        if (_hbDimmer.ExistsText("DimmerGroupAll") || _hbDimmer.ExistsText("DimmerLocal") || _hbDimmer.ExistsText("AutoTurnOff"))
        {
            //Init CentralFunction
            if (!_hbDimmer.ExistsText("DimmerGroupAll"))
            {
                ConfigRowCentralFunction.Visible = false;
            }
            else
            {
                BoolGroupAll.BoolValue = _hbDimmer.ReadBooleanText("DimmerGroupAll", true);
            }

            //Init LocalFunction
            if (!_hbDimmer.ExistsText("DimmerLocal"))
            {
                ConfigRowLocalFunction.Visible = false;
            }
            else
            {
                BoolLocal.BoolValue = _hbDimmer.ReadBooleanText("DimmerLocal", true);
            }
            // InitGreenSwitch checks AutoTurnOff on _hba, not on _hbDimmer.
            InitGreenSwitch();
        }
        else
        {
            //LocalAndCentralFunction not supported by this dimmer
            ConfigRowLocalFunction.Visible = false;
            ConfigRowCentralFunction.Visible = false;
            ConfigRowGreenSwitch.Visible = false;
        }

        //Init DimValue
        if (_hba.ExistsText("DimValueStart") || _hba.ExistsText("DimValueEnd") || _hba.ExistsText("DimValueMin") || _hba.ExistsText("DimOnValue"))
        {
            // Start/end/min settings replace the min/max row, and hiding it here also stops
            // SaveClicked from writing MinValue and MaxValue.
            ConfigRowMinMaxValue.Visible = false;

            // Stored fractions from 0 to 1 become percents by truncation; for example, 0.5 gives
            // 50.
            int a = (int)((float)_hba.ReadFloatText("DimValueStart", 0f) * 100);
            SliderDimValueStart.ActualVal = (float)a;
            int b = (int)((float)_hba.ReadFloatText("DimValueEnd", 1f) * 100);
            SliderDimValueEnd.ActualVal = (float)b;

            // DimOnValue takes priority, so only one of the two sub-rows stays visible.
            if (_hba.ExistsText("DimOnValue"))
            {
                int c = (int)((float)_hba.ReadFloatText("DimOnValue", 0.1f) * 100);
                SliderDimOnValue.ActualVal = (float)c;
                ConfigSubRowSliderDimValueMin.Visible = false;
            }
            else
            {
                int c = (int)((float)_hba.ReadFloatText("DimValueMin", 0.1f) * 100);
                SliderDimValueMin.ActualVal = (float)c;
                ConfigSubRowSliderDimOnValue.Visible = false;
            }
        }
        else
        {
            ConfigRowDimValueStartEndMin.Visible = false;
        }

        //Init DimSpeed
        if (_hba.ExistsText("DimSpeed"))
        {
            int speed = _hba.ReadIntegerText("DimSpeed", 0);
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxDimSpeed, speed + String.Empty);
        }
        else
        {
            ConfigRowDimSpeed.Visible = false;
        }

        // The share tab gets its own node object on the same path instead of the shared accessor.
        ConfigTabShare.Node = new HouseBaseData.HBNode(_hba.HauseBasePath);
    }

    /// <summary>
    /// Builds the HouseBase path of the dimmer and keeps it inside the dimmer folder.
    /// </summary>
    private static string GetDimmerPath(string entryName)
    {
        string dimmerFolder = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Dimmer");
        // When entryName is ".." or contains separators, the combined path can point outside
        // dimmerFolder; the check below catches this after full resolution.
        string nodePath = System.IO.Path.Combine(dimmerFolder, entryName);
        // The root ends in exactly one separator, so a sibling folder such as "DimmerX" cannot
        // pass the prefix test.
        string root = System.IO.Path.GetFullPath(dimmerFolder).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar) + System.IO.Path.DirectorySeparatorChar;
        if (!System.IO.Path.GetFullPath(nodePath).StartsWith(root, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(404, "Not Found");
        }
        return nodePath;
    }

    /// <summary>
    /// Init the greenswitch if available.
    /// </summary>
    private void InitGreenSwitch()
    {
        #region GreenSwitch
        if (_hba.ExistsText("AutoTurnOff"))
        {
            List<ControlELement> timerList = new List<ControlELement>();
            // Element values are seconds; "0" is the never-turn-off choice.
            timerList.Add(new ControlELement(Resources.Resource.CONFIG_RELAIS_GREENSWITCH_TURNOFF_NEVER, "0"));
            timerList.Add(new ControlELement("1min",    "60"));
            timerList.Add(new ControlELement("2min",    "120"));
            timerList.Add(new ControlELement("3min",    "180"));
            timerList.Add(new ControlELement("5min",    "300"));
            timerList.Add(new ControlELement("10min",   "600"));
            timerList.Add(new ControlELement("20min",   "1200"));
            timerList.Add(new ControlELement("30min",   "1800"));
            timerList.Add(new ControlELement("1h",      "3600"));
            timerList.Add(new ControlELement("2h",      "7200"));
            timerList.Add(new ControlELement("4h",      "14400"));
            timerList.Add(new ControlELement("8h",      "28800"));

            SelectionGreenSwitchTurnOff.HandleBindingAndPostBackForMe = true;
            SelectionGreenSwitchTurnOff.Elements = timerList;
            SelectionGreenSwitchTurnOff.IsSlim = true;
            // The stored value is preselected, with "0" as the fallback passed to the reader.
            SelectionGreenSwitchTurnOff.SetSelected(_hba.ReadText("AutoTurnOff", "0"));
        }
        else
        {
            ConfigRowGreenSwitch.Visible = false;
        }
        #endregion
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// The tabs save first; the page's own settings are written afterwards, each only if its row
    /// was left visible by Page_Init.
    /// </summary>
    private void SaveClicked(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabShare.Save();
        ConfigTabFunctionDesc.Save();

        //Save Fading
        if (ConfigRowDotNotFade.Visible)
        {
            // The displayed flag is inverted back to its stored meaning.
            _hba.WriteText("DoNotFade", (!BoolFading.BoolValue).ToString());
        }

        //Save AutoOffSpeed
        _hba.WriteText("AutoOffSpeed", IntAutoOffSpeed.IntValue + String.Empty);

        // Ceiling here is the reverse of the floor in Page_Init. For example, 50% gives
        // ceil(127.5) = 128.
        if (ConfigRowMinMaxValue.Visible)
        {
            //Save MinValue
            int j = (int)Math.Ceiling((double)IntMinValue.ActualVal * 255 / 100);
            _hba.WriteText("MinValue", j.ToString());

            //Save Max
            j = (int)Math.Ceiling((double)IntMaxValue.ActualVal * 255 / 100);
            _hba.WriteText("MaxValue", j.ToString());
        }

        //Save Central Function
        if (ConfigRowCentralFunction.Visible)
        {
            // The flag is written as "1" or "0".
            _hba.WriteText("DimmerGroupAll", BoolGroupAll.BoolValue ? "1" : "0");
        }

        //Save Local Function
        if (ConfigRowLocalFunction.Visible)
        {
            _hba.WriteText("DimmerLocal", BoolLocal.BoolValue ? "1" : "0");
        }

        //Save GreenSwitch
        if (ConfigRowGreenSwitch.Visible)
        {
            _hba.WriteText("AutoTurnOff", SelectionGreenSwitchTurnOff.GetSelectedElement());
        }

        //Save DimValue
        if (ConfigRowDimValueStartEndMin.Visible)
        {
            float f = (float)SliderDimValueStart.ActualVal / 100;
            // Start is capped at 0.45 and end is raised to at least 0.55. For example, a start
            // slider at 60 writes "0.450" and an end slider at 40 writes "0.550", which keeps
            // start below end.
            _hba.WriteText("DimValueStart", Math.Min(f, 0.45).ToString("0.000"));

            f = (float)SliderDimValueEnd.ActualVal / 100;
            _hba.WriteText("DimValueEnd", Math.Max(f, 0.55).ToString("0.000"));

            // A slider inside a hidden sub-row reports Visible as false, so at most one of
            // DimValueMin and DimOnValue is written.
            if (SliderDimValueMin.Visible)
            {
                f = (float)SliderDimValueMin.ActualVal / 100;
                _hba.WriteText("DimValueMin", f.ToString("0.000"));
            }

            if (SliderDimOnValue.Visible)
            {
                f = (float)SliderDimOnValue.ActualVal / 100;
                _hba.WriteText("DimOnValue", f.ToString("0.000"));
            }
        }

        //Save DimSpeed
        if (ConfigRowDimSpeed.Visible)
        {
            // The selected list-box value is stored as text, unchanged.
            _hba.WriteText("DimSpeed", ListBoxDimSpeed.SelectedValue);
        }
    }
}
