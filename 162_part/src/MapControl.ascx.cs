/*
 * Picks and embeds one child map control according to the kind of house-base device found at a
 * directory. The host sets Directory, then Page_Load asks HouseBaseHelper for the device kind,
 * loads the matching .ascx, passes it the same directory and adds it to PlaceHolderSmartIcon. A
 * kind matched by no branch adds nothing, so the placeholder stays empty.
 */
using System;
using HouseBaseData;
using HouseBaseData.Sensors;

public class UserControls_Map_MapControl : System.Web.UI.UserControl
{
    protected System.Web.UI.WebControls.PlaceHolder PlaceHolderSmartIcon;

    protected System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return (System.Web.Profile.DefaultProfile)Context.Profile;
        }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)Context.ApplicationInstance;
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // The kind is compared by its ToString text, so each branch matches only that exact,
        // case-sensitive spelling.
        string hbType = HouseBaseHelper.GetHouseBaseType(_directory).ToString();

        // These kinds all share the standard icon control.
        if (hbType == "Relais" || hbType == "Dimmer" || hbType == "MediaTube" || hbType == "MediaConsumer" || hbType == "Camera" || hbType == "Shutter" || hbType == "Whiteware" || hbType == "IaDisplay" || hbType == "Vehicle")
        {
            var tmpControl = (UserControls_Map_MapStandardControl)LoadControl("~/UserControls/Map/MapStandardControl.ascx");
            tmpControl.Directory = _directory;
            PlaceHolderSmartIcon.Controls.Add(tmpControl);
        }
        else if (hbType == "Meteo")
        {
            var tmpControl = (UserControls_Map_MapMeteoControl)LoadControl("~/UserControls/Map/MapMeteoControl.ascx");
            tmpControl.Directory = _directory;
            PlaceHolderSmartIcon.Controls.Add(tmpControl);
        }
        else if (hbType == "Director")
        {
            var tmpControl = (UserControls_Map_MapDirectorControl)LoadControl("~/UserControls/Map/MapDirectorControl.ascx");
            tmpControl.Directory = _directory;
            PlaceHolderSmartIcon.Controls.Add(tmpControl);
        }
        else if (hbType == "Alarm" || hbType == "Detector" || hbType == "Rcu" || hbType == "RcuSender" || hbType == "Reader" || hbType == "Item")
        {
            var tmpControl = (UserControls_Map_MapSmallControl)LoadControl("~/UserControls/Map/MapSmallControl.ascx");
            tmpControl.Directory = _directory;
            PlaceHolderSmartIcon.Controls.Add(tmpControl);
        }
        else if (hbType == "Switch")
        {
            // Switches are split by the device's own Type string rather than by the house-base
            // kind.
            var switchDevice = new HBSwitch(_directory);

            // A Type of "Cloud.Switch", with case ignored under the current culture, gets the
            // Cello control; any other value gets the plain switch control.
            if (string.Equals(switchDevice.Type, "Cloud.Switch", StringComparison.CurrentCultureIgnoreCase))
            {
                var tmpControl = (UserControls_Map_MapCelloControl)LoadControl("~/UserControls/Map/MapCelloControl.ascx");
                tmpControl.Directory = _directory;
                PlaceHolderSmartIcon.Controls.Add(tmpControl);
            }
            else
            {
                var tmpControl = (UserControls_Map_MapSwitchControl)LoadControl("~/UserControls/Map/MapSwitchControl.ascx");
                tmpControl.Directory = _directory;
                PlaceHolderSmartIcon.Controls.Add(tmpControl);
            }
        }
    }

    /// <summary>
    /// Read in Page_Load, so the host must assign Directory before this control loads.
    /// </summary>
    string _directory;

    public string Directory
    {
        get { return _directory; }
        set { _directory = value; }
    }
}
