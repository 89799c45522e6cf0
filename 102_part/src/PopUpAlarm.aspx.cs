/*
 * Renders a pop-up grid of alarm buttons for one house-base entry chosen by the "path" query
 * value, and turns clicks into writes to that entry and alarm scripts. Page_Load rejects
 * parent-directory paths, opens the entry, then rebuilds the buttons on every request, postbacks
 * included, so the dynamically loaded buttons exist when their click events are raised.
 * CreateButtons lays out a trigger row, with unlock buttons where a lock time is set, and then a
 * reset row, using the top and left fields as a shared position cursor. Trigger and reset clicks
 * run a script through ExecuteScript and unlock clicks clear a lock time; both then close the
 * pop-up, while the config and GPS buttons load another page into the current iframe.
 */
using System;
using System.Web;
using InterfacesAndClasses;
using Resources;
using ScriptRunner;

public partial class Panels_Computer_Assistants_SetAlarm_PopUpAlarm : Visi2PageBase
{
    /// <summary>
    /// Opened in Page_Load before CreateButtons runs; every button and handler reads or writes the
    /// entry through it.
    /// </summary>
    private HouseBaseAccess houseBaseAccess;
    private HouseBaseData.Sensors.HBAlarm _hbAlarm;
    /// <summary>
    /// Layout cursor in pixels. It starts at row 0, and CreateButtons moves it down 55 for the
    /// reset row.
    /// </summary>
    private int top;
    /// <summary>
    /// Starts one step left of zero because each placed panel first adds 55, so the first button
    /// lands at left 0, the next at 55, then 110.
    /// </summary>
    private int left = -55;

    protected System.Web.Profile.DefaultProfile Profile
    {
      get
      {
        // The "as" cast yields null instead of throwing when the profile is not a DefaultProfile.
        return (this.Context.Profile as System.Web.Profile.DefaultProfile);
      }
    }

    protected ASP.global_asax ApplicationInstance
    {
      get
      {
        return (this.Context.ApplicationInstance as ASP.global_asax);
      }
    }

   

    protected void Page_Load(object sender, EventArgs e)
    {
        string relativePath = HttpUtility.UrlDecode(this.Request.QueryString["path"]);
        // A value like "a/../b" is refused with HTTP 400 before it is appended to the house-base
        // root.
        if (ContainsParentSegment(relativePath))
        {
            throw new HttpException(400, "Invalid path.");
        }

        this.houseBaseAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + relativePath);
        this._hbAlarm = new HouseBaseData.Sensors.HBAlarm(this.houseBaseAccess.HauseBasePath);

        // Only the first request records the referrer; postbacks do not reassign it. It later
        // becomes the BackAds value for the config and GPS pages.
        if (!this.IsPostBack)
        {
            Referer = this.Request.UrlReferrer != null ? this.Request.UrlReferrer.ToString() : string.Empty;
        }
        // Runs on postbacks too, since event handlers attached to dynamically added controls only
        // fire if the controls are recreated on that request.
        this.CreateButtons();

        if (!SecurityHelper.HasRight("SensorSettings_Edit"))
        {
            this.ButtonCfg.Visible = false;
        }

        if (!this._hbAlarm.HasActPosition)
        {
            this.ButtonGps.Visible = false;
        }
        
    }

    /// <summary>
    /// Flags a segment made only of dots and spaces that has at least two dots: "..", "..." and "
    /// .. " match, while "..b" trims to "b" and does not. Null or empty paths pass.
    /// </summary>
    private static bool ContainsParentSegment(string path)
    {
        if (string.IsNullOrEmpty(path))
        {
            return false;
        }

        foreach (string segment in path.Split('/', '\\'))
        {
            if (segment.Contains("..") && segment.Trim(' ', '.').Length == 0)
            {
                return true;
            }
        }

        return false;
    }

    protected ASP.usercontrols_button_ascx ButtonCfg;
    protected ASP.usercontrols_button_ascx ButtonGps;
    protected System.Web.UI.HtmlControls.HtmlGenericControl ContentDiv;

    private void CreateButtons()
    {
        // Each trigger button is followed by its unlock button, so with every alarm configured the
        // top row alternates trigger, unlock across the six alarm kinds.
        this.CreateButton(Resource.CONFIG_ALARM_ON, this.ButtonAlarmOnClicked, "DarkRed", "Red", Resource.POPUP_ALARM_BUTTON_ALARM_TRIGGER, "Alarm");
        this.CreateUnlockButton(this.ButtonUnlockAlarmClicked, "000000", Resource.POPUP_ALARM_BUTTON_ALARM_TRIGGER_UNLOCK, "Alarm");
        this.CreateButton(Resource.POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_ON, this.ButtonAlarm1OnClicked, "DarkRed", "Red", Resource.POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_ON_DESC, "Alarm1");
        this.CreateUnlockButton(this.ButtonUnlockAlarm1Clicked, "000000", Resource.OPUP_ALARM_BUTTON_ALARM_TRIGGER_1_UNLOCK, "Alarm1");
        this.CreateButton(Resource.POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_ON, this.ButtonAlarm2OnClicked, "DarkRed", "Red", Resource.POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_ON_DESC, "Alarm2");
        this.CreateUnlockButton(this.ButtonUnlockAlarm2Clicked, "000000", Resource.OPUP_ALARM_BUTTON_ALARM_TRIGGER_2_UNLOCK, "Alarm2");
        this.CreateButton(Resource.CONFIG_ALARM_SABOTAGE, this.ButtonSabotageOnClicked, "DarkRed", "Red", Resource.CONFIG_ALARM_SABOTAGE_ALARM, "Sabotage");
        this.CreateUnlockButton(this.ButtonUnlockSabotageAlarmClicked, "000000", Resource.CONFIG_ALARM_SABOTAGE_ALARM_UNLOCK, "Sabotage");
        this.CreateButton(Resource.CONFIG_ALARM_TECHNICAL, this.ButtonTechAlarmOnClicked, "DarkRed", "Red", Resource.CONFIG_ALARM_TECHNICAL, "TechAlarm");
        this.CreateUnlockButton(this.ButtonUnlockTechAlarmClicked, "000000", Resource.CONFIG_ALARM_TECHNICAL_ALARM_UNLOCK, "TechAlarm");
        this.CreateButton(Resource.CONFIG_ALARM_BATTERY, this.ButtonBatteryAlarmOnClicked, "DarkRed", "Red", Resource.CONFIG_ALARM_BETTERY_ALARM, "Battery");
        this.CreateUnlockButton(this.ButtonUnlockBatteryAlarmClicked, "000000", Resource.CONFIG_ALARM_TECHNICAL_ALARM_UNLOCK, "Battery");

        // Starts the reset row one button-height lower and rewinds the cursor so its first button
        // again sits at left 0.
        this.top += 55;
        this.left = -55;
        this.CreateButton(Resource.CONFIG_ALARM_OFF, this.ButtonAlarmOffClicked, "DarkGreen", "Green", Resource.POPUP_ALARM_BUTTON_ALARM_END, "Alarm", true);
        this.CreateButton(Resource.POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_OFF, this.ButtonAlarm1OffClicked, "DarkGreen", "Green", Resource.POPUP_ALARM_BUTTON_ALARM_TRIGGER_1_OFF_DESC, "Alarm1", true);
        this.CreateButton(Resource.POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_OFF, this.ButtonAlarm2OffClicked, "DarkGreen", "Green", Resource.POPUP_ALARM_BUTTON_ALARM_TRIGGER_2_OFF_DESC, "Alarm2", true);
        this.CreateButton(Resource.CONFIG_ALARM_SABOTAGE_OFF, this.ButtonSabotageOffClicked, "DarkGreen", "Green", Resource.CONFIG_ALARM_SABOTAGE_OFF_DESC, "Sabotage", true);
        this.CreateButton(Resource.CONFIG_ALARM_TECHNICAL_OFF, this.ButtonTechAlarmOffClicked, "DarkGreen", "Green", Resource.CONFIG_ALARM_TECHNICAL_OFF_DESC, "TechAlarm", true);
        this.CreateButton(Resource.CONFIG_ALARM_BATTERY_OFF, this.ButtonBatteryOffClicked, "DarkGreen", "Green", Resource.CONFIG_ALARM_BATTERY_OFF_DESC, "Battery", true);

        // Placeholder panels count as controls, so the not-configured text appears only when no
        // alarm produced any panel at all.
        if (this.ContentDiv.Controls.Count == 0)
        {
            this.ContentDiv.InnerText = Resource.CONFIG_ALARM_MSG_ALARM_NOT_CONFIGURED;
        }

    }

    private void CreateUnlockButton(EventHandler eventHandler, string color, string tooltip, string alarm)
    {
        // Only alarms with a nonzero LockTimeInSec_ value get an unlock button; a missing value
        // reads as 0 and adds nothing, not even a gap.
        if (this.houseBaseAccess.ReadFloatText("LockTimeInSec_" + alarm, 0) == 0)
        {
            return;
        }

        this.left += 55;
        System.Web.UI.WebControls.Panel panel = new System.Web.UI.WebControls.Panel();
        panel.Attributes.Add("style", "position:absolute;top:" + this.top + "px;left:" + this.left + "px;");

        UserControls_Button button =
            (UserControls_Button)
                LoadControl("~/UserControls/Button.ascx");
        button.Click += eventHandler;
        button.Tooltip = tooltip;
        button.Color = color;
        button.TextSize = "12";
        button.Type = "Press";
        button.Symbol = "tmi-lock-cross";

        panel.Controls.Add(button);

        this.ContentDiv.Controls.Add(panel);
    }

    /// <summary>
    /// Shows a button only if the entry has a Prg_ text for the alarm, with the suffix "Reset" for
    /// reset buttons, e.g. "Prg_Alarm1Reset".
    /// </summary>
    private void CreateButton(string text, EventHandler eventHandler, string color, string pressColor, string tooltip, string alarm, bool reset = false)
    {
      if (!this.houseBaseAccess.ExistsText("Prg_" + alarm + (reset ? "Reset" : string.Empty)))
      {
          return;
      }

      // While an alarm is locked its trigger button is left out entirely, but its reset button is
      // replaced by an empty panel that still takes a grid slot.
      if (this.houseBaseAccess.ReadFloatText("LockTimeInSec_" + alarm, 0f) > 0f)
      {
          if (!reset)
          {
              return;
          }

          this.left += 55;
          System.Web.UI.WebControls.Panel panel = new System.Web.UI.WebControls.Panel();
          panel.Attributes.Add("style", "position:absolute;top:" + this.top + "px;left:" + this.left + "px;");
          this.ContentDiv.Controls.Add(panel);
          return;
      }

      this.left += 55;
      System.Web.UI.WebControls.Panel pan = new System.Web.UI.WebControls.Panel();
      pan.Attributes.Add("style", "position:absolute;top:" + this.top + "px;left:" + this.left + "px;");

      UserControls_Button button =
            (UserControls_Button)
                LoadControl("~/UserControls/Button.ascx");
      button.Text = text;
      button.Click += eventHandler;
      button.Tooltip = tooltip;
      // The tooltip's second line is the stored Prg_ text itself, read with the same key as the
      // existence check above.
      button.Tooltip += "\n" + this.houseBaseAccess.ReadText("Prg_" + alarm + (reset ? "Reset" : string.Empty), string.Empty);
      button.Type = "Press";
      button.PressColor = pressColor;
      button.Color = color;
      button.TextSize = "12";
      // A trigger shows pressed while the alarm's own value is above 0, and the reset button shows
      // the opposite state, so for an alarm value of 1 trigger is pressed and reset is not.
      button.Pressed = this.houseBaseAccess.ReadIntegerText(alarm, 0) > 0;
      if (reset)
      {
          button.Pressed = !button.Pressed;
      }

      pan.Controls.Add(button);

      this.ContentDiv.Controls.Add(pan);
    }

    /// <summary>
    /// Each On handler passes the alarm name that CreateButtons used for its button, so that name
    /// must match the entry's keys exactly.
    /// </summary>
    protected void ButtonAlarmOnClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("RaiseAlarmSensor", "Alarm");
    }

    protected void ButtonAlarm1OnClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("RaiseAlarmSensor", "Alarm1");
    }

    protected void ButtonAlarm2OnClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("RaiseAlarmSensor", "Alarm2");
    }

    protected void ButtonTechAlarmOnClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("RaiseAlarmSensor", "TechAlarm");
    }

    protected void ButtonSabotageOnClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("RaiseAlarmSensor", "Sabotage");
    }

    protected void ButtonBatteryAlarmOnClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("RaiseAlarmSensor", "Battery");
    }

    protected void ButtonAlarmOffClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("ResetAlarmSensor", "Alarm");
    }

    protected void ButtonAlarm1OffClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("ResetAlarmSensor", "Alarm1");
    }

    protected void ButtonAlarm2OffClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("ResetAlarmSensor", "Alarm2");
    }

    protected void ButtonTechAlarmOffClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("ResetAlarmSensor", "TechAlarm");
    }

    protected void ButtonSabotageOffClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("ResetAlarmSensor", "Sabotage");
    }

    protected void ButtonBatteryOffClicked(object sender, EventArgs e)
    {
        this.ExecuteScript("ResetAlarmSensor", "Battery");
    }

    /// <summary>
    /// Unlock handlers only clear the lock time; no script runs.
    /// </summary>
    protected void ButtonUnlockAlarmClicked(object sender, EventArgs e)
    {
        this.UnlockAlarm("Alarm");
    }

    protected void ButtonUnlockAlarm1Clicked(object sender, EventArgs e)
    {
        this.UnlockAlarm("Alarm1");
    }

    protected void ButtonUnlockAlarm2Clicked(object sender, EventArgs e)
    {
        this.UnlockAlarm("Alarm2");
    }

    protected void ButtonUnlockTechAlarmClicked(object sender, EventArgs e)
    {
        this.UnlockAlarm("TechAlarm");
    }

    protected void ButtonUnlockSabotageAlarmClicked(object sender, EventArgs e)
    {
        this.UnlockAlarm("Sabotage");
    }

    protected void ButtonUnlockBatteryAlarmClicked(object sender, EventArgs e)
    {
        this.UnlockAlarm("Battery");
    }

    protected void ExecuteScript(string cmd, string arg)
    {
        // Only Alarm, Alarm1 and Alarm2 have their stored value set here, "1" for Raise commands
        // and "0" otherwise; TechAlarm, Sabotage and Battery are left to the script alone.
        if (arg.StartsWith("Alarm"))
        {
            this.houseBaseAccess.WriteText(arg, cmd.StartsWith("Raise") ? "1" : "0");
        }

        // Builds a command line of the form RaiseAlarmSensor "EntryName", "Alarm1", with both
        // arguments wrapped in double quotes.
        string scr = cmd + " \"" + this.houseBaseAccess.EntryName + "\", \"" + arg + "\"";

        ScriptRunnerWrapper.RunScript(new HouseBaseData.HBNode(this.houseBaseAccess.HauseBasePath), null, scr);

        this.ClosePopUp();
    }

    protected void UnlockAlarm(string alarm)
    {
        // With the lock time at 0, the next render shows the trigger button again and drops the
        // unlock button.
        this.houseBaseAccess.WriteText("LockTimeInSec_" + alarm, "0");

        this.ClosePopUp();
    }

    private void ClosePopUp()
    {
        // Registers the close script under an empty key, which the other navigation scripts on
        // this page also use.
        this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, ScriptHelper.GetScriptCloseMapPopUp());
    }

    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        string popUpPath = PopUpInfo.Get(PopUpType.Alarm).ConfigPage;
        popUpPath += "?entryname=" + Visi2Helper.UrlEncode(this.houseBaseAccess.EntryName);
        popUpPath += "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        // Appends the boolean as text, "True" or "False".
        popUpPath += "&HasPosition=" + this._hbAlarm.HasActPosition;
        // The final true argument makes ASP.NET wrap the call in script tags; the page then loads
        // popUpPath into the current iframe of the top window.
        this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + popUpPath + "');", true);
    }

    protected void ButtonGpsClicked(object sender, EventArgs e)
    {
        string popUpPath = "/Visi2/Panels/Computer/Assistants/Positioning/Positions.aspx";
        // Passes the alarm's relative house-base path, which this page's own Page_Load reads back
        // from its "path" query value.
        popUpPath += "?path=" + Visi2Helper.UrlEncode(this._hbAlarm.HouseBasePathRelative);
        popUpPath += "&BackAds=" + Visi2Helper.UrlEncode(Referer);
        this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + popUpPath + "');", true);
    }
}
