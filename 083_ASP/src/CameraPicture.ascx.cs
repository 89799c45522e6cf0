/*
 * A camera image control whose picture is reloaded by client script, with buttons that pick the
 * image type and the reload interval. Page_Load fills hidden fields for the interval, the image
 * URL and the ready flag only when they are empty, sizes the frame, and registers the per-instance
 * start-up script. Unless buttons are hidden, the last mode is restored from a per-camera cookie
 * and applied through UpdatePressButtons, which sets the URL, the interval and all six button
 * states. Timer_Tick polls camera state and refreshes the update panel only when readiness
 * changes. Cam, Width and Height must be set before Page_Load.
 */
using System;
using System.IO;
using System.Web;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using ScriptRunner;

public partial class UserControls_CameraPicture : System.Web.UI.UserControl
{
    /// <summary>
    /// Changed only by ReadRefreshSpeedInMillisDefault; the intervals chosen with the mode buttons
    /// go into HiddenFieldRefreshSpeedInMs, not into this field.
    /// </summary>
    private int _refreshSpeedInMillis = 250;

    string _cam;

    protected void Page_Init(object sender, EventArgs e)
    {
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // In the cloud the mode buttons are always hidden, whatever the caller set.
        if (CloudDataStoreHelper.IsCloud)
        {
            HideButtons = true;
        }
        // Each hidden field is filled only when empty, so values posted back from the client
        // survive later postbacks.
        if(string.IsNullOrEmpty(HiddenFieldRefreshSpeedInMs.Value))
        {
            ReadRefreshSpeedInMillisDefault();
        }
        if (String.IsNullOrEmpty(HiddenFieldSource.Value))
        {
            HiddenFieldSource.Value = GetSource();
        }
        if (string.IsNullOrEmpty(HiddenFieldIsCamReady.Value))
        {
            HiddenFieldIsCamReady.Value = true.ToString();
        }

        UpdateDimension();

        // The function name and the registration key include the ClientID, so several controls on
        // one page each start their own loop without overwriting each other's script.
        string script = "UpdatePicture" + CameraPicture.ClientID + 
            "();";
        System.Web.UI.ScriptManager.RegisterStartupScript(this, GetType(),
            "initUpdate" + CameraPicture.ClientID, script,
            true);

        if (HideButtons == false)
        {
            // The cookie name is per camera, so each camera remembers its own mode; the overload
            // without arguments applies it without writing the cookie again.
            HiddenFieldPressedButton.Value = Visi2Helper.ReadCookie(Request, "Visi2Cam" + Visi2Helper.UrlEncode(Cam));
            UpdatePressButtons();

            // Checked on the first request only; the default "True" means a missing setting also
            // hides the motion button.
            if(IsPostBack == false)
                 if (HbaMotionDetection.ReadBooleanText("Disabled", "True"))
                     ButtonMotionPic.Visible = false;
     

            script = "InitEvents" + CameraPicture.ClientID +
                "();";
            System.Web.UI.ScriptManager.RegisterStartupScript(this, GetType(), 
                "initEvents" + CameraPicture.ClientID, script,
                true);
        }
        else
        {
            DivFooter.Attributes["style"] = "display:none";
        }
    }

    private HouseBaseAccess Hba
    {
        get
        {
            // A new accessor is built on each use, for the folder Sensors/Cameras/<Cam>; _cam must
            // be set before this is read.
            return new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras", _cam));
        }
    }

    private HouseBaseAccess HbaMotionDetection
    {
        get
        {
            return new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras", _cam, "MotionDetection"));
        }
    }

    private void ReadRefreshSpeedInMillisDefault()
    {
        _refreshSpeedInMillis = 1000;
        HiddenFieldRefreshSpeedInMs.Value = _refreshSpeedInMillis + string.Empty;
    }

    public string Cam
    {
        get { return _cam; }
        set { _cam = value; }
    }

    public bool HideButtons { get; set; }

    public int Width { get; set; }

    public int Height { get; set; }

    /// <summary>
    /// A Width or Height of zero or less falls back to 100%, for example Width 320 and Height 0
    /// gives "width:320px;height:100%".
    /// </summary>
    public void UpdateDimension()
    {
        string dimensionStyle = "width:100%";
        if (Width > 0)
        {
            dimensionStyle = "width:" + Width + "px";
        }

        string dimensionStyle2 = "height:100%";
        if (Height > 0)
        {
            dimensionStyle2 = "height:" + Height + "px";
        }

        DivCameraPicture.Attributes["style"] = dimensionStyle + ";" + dimensionStyle2 + ";background-color:black";

    }

    private string GetSource()
    {
        Visi2Helper helper = new Visi2Helper(Request);
        return "/Visi2/_Library/Cam.ashx?cam=" + 
               Visi2Helper.UrlEncode(Cam) + "&MMIName=" + helper.Panel;
    }

    private string GetSourceStandPic()
    {
        return GetSource() + "&type=standpic";
    }

    private string GetSourceMotion()
    {
        return GetSource() + "&type=motionpic";
    }

    private string GetSourceMjpeg()
    {
        return GetSource() + "&type=mjpeg";
    }

    public int RefreshSpeedInMillis
    {
        get
        {
            return this._refreshSpeedInMillis;
        }
    }

    private void UpdatePressButtons()
    {
        UpdatePressButtons(HiddenFieldPressedButton.Value, true);
    }

    /// <summary>
    /// Maps a mode name to an image URL and a refresh interval, marks the matching button, and
    /// records the mode; any unknown or empty name falls to FPS1.
    /// </summary>
    private void UpdatePressButtons(string button, bool doNotWriteCookie=false)
    {
        HouseBaseAccess hba2 = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras"));
        
        // When streaming ports are disabled, MJPEG is hidden and a stored MJPEG choice is
        // downgraded to FPS1 before the switch.
        if(hba2.ReadBooleanText("StreamingDisablePorts", "False"))
        {
            ButtonMjpeg.Visible = false;
            if (button=="MJPEG")
            {
                button = "FPS1";
            }
        }

        switch (button)
        {
            case "FPS2":
                HiddenFieldSource.Value = GetSource();
                HiddenFieldRefreshSpeedInMs.Value= 500+"";
                UpdatePressButtons(ButtonFps2);
                break;
            case "FPS5":
                HiddenFieldSource.Value = GetSource();
                HiddenFieldRefreshSpeedInMs.Value = 200+"";
                UpdatePressButtons(ButtonFps5);
                break;
            case "MJPEG":
                // The MJPEG case leaves the refresh interval as it was.
                HiddenFieldSource.Value = GetSourceMjpeg();
                UpdatePressButtons(ButtonMjpeg);
                break;
            case "StandPic":
                HiddenFieldSource.Value = GetSourceStandPic();
                int picsPerMin = Hba.ReadIntegerText("StandPic_PicPerMin.txt", 60);
                // The interval is 60 seconds divided by pictures per minute, for example 60 per
                // minute gives 1000 ms and 4 per minute gives 15000 ms.
                HiddenFieldRefreshSpeedInMs.Value = (int)((60 / (float)picsPerMin) * 1000)+"";
                UpdatePressButtons(ButtonStandPic);
                break;
            case "MotionPic":
                HiddenFieldSource.Value = GetSourceMotion();
                HiddenFieldRefreshSpeedInMs.Value = HbaMotionDetection.ReadIntegerText("IntervalInMs", 500)+"";
                UpdatePressButtons(ButtonMotionPic);
                break;
            default: // FPS1
                HiddenFieldSource.Value = GetSource();
                HiddenFieldRefreshSpeedInMs.Value = 1000+"";
                UpdatePressButtons(ButtonFps1);
                break;
        }

        // The cookie is written only for button clicks, never when restoring, and an empty name is
        // never stored, although the hidden field still receives it.
        if (doNotWriteCookie==false && string.IsNullOrEmpty(button)==false)
        {
            Visi2Helper.WriteCookie(Response, "Visi2Cam" + Visi2Helper.UrlEncode(Cam), button);
        }
        HiddenFieldPressedButton.Value = button;
    }

    /// <summary>
    /// Exactly one button ends up pressed when one of the six is passed; each image is refreshed to
    /// match its new state.
    /// </summary>
    private void UpdatePressButtons(UserControls_Button button)
    {
        ButtonFps1.Pressed = button == ButtonFps1;
        ButtonFps1.UpdateImageUrl();
        ButtonFps2.Pressed = button == ButtonFps2;
        ButtonFps2.UpdateImageUrl();
        ButtonFps5.Pressed = button == ButtonFps5;
        ButtonFps5.UpdateImageUrl();
        ButtonMjpeg.Pressed = button == ButtonMjpeg;
        ButtonMjpeg.UpdateImageUrl();
        ButtonStandPic.Pressed = button == ButtonStandPic;
        ButtonStandPic.UpdateImageUrl();
        ButtonMotionPic.Pressed = button == ButtonMotionPic;
        ButtonMotionPic.UpdateImageUrl();
    }
       
    protected void Fps1(object sender, EventArgs e)
    {
        UpdatePressButtons("FPS1");
    }

    protected void Fps2(object sender, EventArgs e)
    {
        UpdatePressButtons("FPS2");
    }

    protected void Fps5(object sender, EventArgs e)
    {
        UpdatePressButtons("FPS5");
    }
    protected void ButtonMjpeg_OnClick(object sender, EventArgs e)
    {
        UpdatePressButtons("MJPEG");
    }

    protected void ButtonStandPic_OnClick(object sender, EventArgs e)
    {
        UpdatePressButtons("StandPic");
    }

    protected void ButtonMotionPic_OnClick(object sender, EventArgs e)
    {
        UpdatePressButtons("MotionPic");
    }

    /// <summary>
    /// False when the camera folder is missing or Disabled is true; IsStreaming and IsCamOn block
    /// readiness only when their settings exist and read false.
    /// </summary>
    private bool IsCamReady
    {
        get
        {
            HouseBaseAccess hba = Hba;
            if (hba != null && hba.Exists())
            {
                if (hba.ReadBooleanText("Disabled", "False"))
                {
                    return false;
                }
                if (hba.ExistsText("IsStreaming"))
                {
                    if (hba.ReadBooleanText("IsStreaming", "False")==false)
                    {
                        return false;
                    }
                }
                if (hba.ExistsText("IsCamOn"))
                {
                    if (hba.ReadBooleanText("IsCamOn", "False")==false)
                    {
                        return false;
                    }
                }
                return true;
            }
            return false;
        }
    }

    protected void Timer_Tick(object sender, EventArgs e)
    {
        // Compares the "True" or "False" strings, so the panel is redrawn only when readiness
        // flips; each read of IsCamReady builds a new accessor and reads the settings again.
        if(HiddenFieldIsCamReady.Value != this.IsCamReady.ToString())
        {
            HiddenFieldIsCamReady.Value = this.IsCamReady.ToString();
            UpdatePanel.Update();
        }
        // After each tick the timer runs every 10 seconds, whatever interval the markup started
        // with.
        TimerAutoPostBack.Interval = 10000;
    }
}
