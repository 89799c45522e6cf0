/*
 * Shows one camera's feed, chosen by the cam query value and sized to the camera's stored aspect
 * ratio. Buttons open the feed in a separate window or switch the current frame to the camera's
 * config page. Page_Init opens the camera entry into _hba, which ButtonCfg_OnClick later reads.
 * Page_Load hides the config button for users without the edit right.
 */
using System;
using System.IO;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using InterfacesAndClasses;

public class Panels_Computer_Assistants_VideoCamera_ViewVideoCamera : Visi2PageBase, IRequiresSessionState
{
    private const int DEFAULT_WIDTH = 700;

    protected global::UserControls_CameraPicture CameraPicture;

    protected global::ASP.usercontrols_button_ascx ButtonCfg;

    protected global::ASP.usercontrols_button_ascx ButtonWindow;

    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTabCam;

    private HouseBaseAccess _hba;

    protected new global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }

    protected new global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }

    public new global::ASP.masterpages_config_master Master {
        get {
            return ((global::ASP.masterpages_config_master)(base.Master));
        }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        string camDir = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras");
        // Rejects, with a 404, any cam value whose combined path IsPathWithin does not place
        // inside the Cameras folder, before any entry is opened.
        if (!Visi2Helper.IsPathWithin(Path.Combine(camDir, Visi2Helper.UrlDecode(Request.QueryString["cam"])), camDir))
            throw new HttpException(404, "Not found");
        _hba = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras", Visi2Helper.UrlDecode(Request.QueryString["cam"])));
        ConfigTabCam.Title = string.Format(Resources.Resource.CONFIG_CAMERA_DISPLAYING_FEED_FOR_0, HouseBaseHelper.GetDescriptionOrEntryName(_hba));
        CameraPicture.Cam = _hba.EntryName;
        CameraPicture.Width = DEFAULT_WIDTH;
        CameraPicture.Height = 525;
        if (_hba.ExistsText("ActVideoWidth") && _hba.ExistsText("ActVideoHeight"))
        {
            // Keeps the width at 700 and scales the height by the stored ratio using integer
            // division. For example, 1280x720 gives 700*720/1280 = 393. Results under 100 are
            // raised to 100.
            CameraPicture.Height = DEFAULT_WIDTH*_hba.ReadIntegerText("ActVideoHeight", CameraPicture.Height)/
                                   _hba.ReadIntegerText("ActVideoWidth", CameraPicture.Width);
            if (CameraPicture.Height < 100)
            {
                CameraPicture.Height = 100;
            }
        }
        
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Users with SensorSettings_Edit keep the config button; for all other users it is hidden.
        if (SecurityHelper.HasRight("SensorSettings_Edit", null))
            return;
        ButtonCfg.Visible = false;
    }

    protected void ButtonWindow_OnClick(object sender, EventArgs e)
    {
        // The cam value is URL-encoded for the query string, then JavaScript-encoded for the
        // single-quoted literal.
        string script = "window.open('CameraWindow.aspx?cam=" + HttpUtility.JavaScriptStringEncode(HttpUtility.UrlEncode(Request.QueryString["cam"])) + "');";
        ScriptManager.RegisterStartupScript(this, GetType(), "showCamWindow", script, true);
    }

    protected void ButtonCfg_OnClick(object sender, EventArgs e)
    {
        string strUrl = PopUpInfo.Get(PopUpType.ConfigCamera).ConfigPage;
        // BackAds carries the current raw URL, URL-encoded, alongside the entry name.
        strUrl = strUrl + "?entryname=" + Visi2Helper.UrlEncode(_hba.EntryName);
        strUrl = strUrl + "&BackAds=" + Visi2Helper.UrlEncode(Request.RawUrl);
        ScriptManager.RegisterStartupScript(this, GetType(), "showConfig", "top.setUrlOfCurrentIframe('" + HttpUtility.JavaScriptStringEncode(strUrl) + "');", true);
    }
}
