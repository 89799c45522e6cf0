/*
 * Edits the weather-protection settings of one shutter: its safety position, wind-speed switch,
 * limits, times and a linked wind-speed meteo sensor. The host sets HbShutter before Page_Load
 * runs. On the first request, Page_Load fills the list boxes and value controls from the shutter's
 * Weather object. Save compares each control with the stored value and assigns only the values
 * that differ. When no shutter is set, nothing is filled in and Save does nothing.
 */
using HouseBaseData.Actors;
using HouseBaseData.Actors.Shutter;
using HouseBaseData.Sensors;
using System;
using System.Web.UI.WebControls;

public class UserControls_Config_ConfigTabWeather : System.Web.UI.UserControl
{
    #region Private variables

    /// <summary>
    /// Backing field for HbShutter; null means no shutter, so both Page_Load and Save skip their
    /// work.
    /// </summary>
    private HBShutter _hbShutter;

    #endregion


    #region Controls

    protected ListBox ListBoxSafetyPosition;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowSafetyPosition;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowCommon;
    protected ASP.usercontrols_config_boolcontrol_ascx BoolWindSpeedActivated;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowWindSpeedActivated;
    protected ASP.usercontrols_config_floatcontrol_ascx FloatWindSpeedLimit;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowWindSpeedLimit;
    protected ASP.usercontrols_config_floatcontrol_ascx FloatWindSpeedGustLimit;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowWindSpeedGustLimit;
    protected ASP.usercontrols_config_integercontrol_ascx IntWindSpeedDelayTime;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowWindSpeedDelayTime;
    protected ASP.usercontrols_config_integercontrol_ascx IntWindSpeedLockingTime;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowWindSpeedLockingTime;
    protected ListBox ListBoxWindSpeedMeteoLink;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowWindSpeedMeteoLink;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowWind;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabWeather;

    #endregion


    #region Public

    #region Properties


    /// <summary>
    /// Gets or sets the house base shutter.
    /// </summary>
    /// <value>
    /// The house base shutter.
    /// </value>
    public HBShutter HbShutter
    {
        get { return _hbShutter; }
        set { _hbShutter = value;  }
    }

    #endregion

    #endregion


    #region Public Events

    /// <summary>
    /// Handles the Load event of the Page control.
    /// </summary>
    /// <param name="sender">The source of the event.</param>
    /// <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Controls are filled only on the first request; postbacks rely on the controls keeping
        // their own state, so items are not added a second time.
        if (!IsPostBack)
        {
            if (_hbShutter != null)
            {
                HBWeather weather = _hbShutter.Weather;

                // Attention the enum should be sorted as below
                ListBoxSafetyPosition.Items.Add(new ListItem("Auf", HBWeather.SafetyPositionEnum.MOVE_UP.ToString()));
                // Each item's value is the enum member's name, which lets Save turn the selection
                // back into the enum with Enum.TryParse.
                ListBoxSafetyPosition.Items.Add(new ListItem("Ab", HBWeather.SafetyPositionEnum.MOVE_DOWN.ToString()));
                ListBoxSafetyPosition.Items.Add(new ListItem("Nicht bewegen", HBWeather.SafetyPositionEnum.NO_MOVE.ToString()));

                // Select the current selected one
                ListItem safetyPositionItem =
                    ListBoxSafetyPosition.Items.FindByValue(weather.SafetyPosition.ToString());
                // If the stored position matches no item, the list is left with nothing selected.
                if (safetyPositionItem != null)
                    safetyPositionItem.Selected = true;


                // Set the another properties manually
                BoolWindSpeedActivated.BoolValue = weather.WindSpeedActivated;
                FloatWindSpeedLimit.FloatValue = weather.WindSpeedLimit;
                FloatWindSpeedGustLimit.FloatValue = weather.WindSpeedGustLimit;
                // The delay and locking times are stored as unsigned seconds and cast to int for
                // the integer controls.
                IntWindSpeedDelayTime.IntValue = (int)weather.WindSpeedDelayTimeInS;
                IntWindSpeedLockingTime.IntValue = (int)weather.WindSpeedLockingTimeInS;

                // Meteo outputs
                ListBoxWindSpeedMeteoLink.Items.Add(new ListItem("--", string.Empty));
                // Offers only Meteo devices that exist and report a WIND_SPEED value type, using
                // each device's EntryName as the item value so that it can be matched against
                // WindSpeedMeteoLink.
                foreach (var hbDevice in HouseBaseData.HBDevice.FindByHouseBaseType(HouseBaseData.Enum.HouseBaseType.Meteo))
                {
                    HBMeteo hbMeteo = new HBMeteo(hbDevice.HouseBasePath);
                    if (hbMeteo.Exists() && hbMeteo.GetMeteoTypeEnum(hbMeteo.ValueType) == HBMeteo.MeteoType.WIND_SPEED)
                    {
                        ListBoxWindSpeedMeteoLink.Items.Add(new ListItem(hbMeteo.DisplayName, hbMeteo.EntryName));
                    }

                    // The stored link is looked up after each device is processed, so it gets
                    // selected once its item has been added; with no Meteo devices this lookup
                    // never runs.
                    ListItem windSpeedMeteoLink = ListBoxWindSpeedMeteoLink.Items.FindByValue(weather.WindSpeedMeteoLink);
                    if (windSpeedMeteoLink != null)
                        windSpeedMeteoLink.Selected = true;
                }
            }
        }
    }

    public void Save()
    {   
        if (_hbShutter == null)
            return;
        // Each setting below is assigned only when the control's value differs from the stored
        // one.
        HBWeather weather = _hbShutter.Weather;

        // Save values
        if (!string.Equals(ListBoxSafetyPosition.SelectedValue, weather.SafetyPosition.ToString(), StringComparison.CurrentCultureIgnoreCase))
        {
            HBWeather.SafetyPositionEnum safetyPosition;
            // If the selected value does not parse, TryParse leaves the enum's default value, and
            // that value is then assigned.
            Enum.TryParse(ListBoxSafetyPosition.SelectedValue, out safetyPosition);
            weather.SafetyPosition = safetyPosition;
        }

        if (BoolWindSpeedActivated.BoolValue != weather.WindSpeedActivated)
            weather.WindSpeedActivated = BoolWindSpeedActivated.BoolValue;

        // A change is saved whenever the entry differs from the stored value.
        if (Math.Abs(FloatWindSpeedLimit.FloatValue - weather.WindSpeedLimit) > 0)
            weather.WindSpeedLimit = FloatWindSpeedLimit.FloatValue;

        // Any non-zero difference triggers the write; for example, 12.5 against a stored 12.5
        // writes nothing.
        if (Math.Abs(FloatWindSpeedGustLimit.FloatValue - weather.WindSpeedGustLimit) > 0)
            weather.WindSpeedGustLimit = FloatWindSpeedGustLimit.FloatValue;

        // An int and a uint are compared as long, so the comparison itself cannot wrap; the cast
        // to uint happens only in the assignment.
        if (IntWindSpeedDelayTime.IntValue != weather.WindSpeedDelayTimeInS)
            weather.WindSpeedDelayTimeInS = (uint)IntWindSpeedDelayTime.IntValue;

        if (IntWindSpeedLockingTime.IntValue != weather.WindSpeedLockingTimeInS)
            weather.WindSpeedLockingTimeInS = (uint)IntWindSpeedLockingTime.IntValue;

        // Ordinal string comparison; choosing the "--" item assigns an empty link.
        if (ListBoxWindSpeedMeteoLink.SelectedValue != weather.WindSpeedMeteoLink)
            weather.WindSpeedMeteoLink = ListBoxWindSpeedMeteoLink.SelectedValue;
    }


    #endregion
}
