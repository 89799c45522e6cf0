using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
/// Code-behind for the camera view. It holds the controls, reads the camera entry, sizes the
/// picture and handles the two buttons.
/// </summary>
public class Panels_Computer_Assistants_VideoCamera_ViewVideoCamera : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// The fixed picture width. The height is derived from it.
    /// </summary>
    private const int VideoPanelWidth = 700;

    protected ASP.usercontrols_camerapicture_ascx CameraPicture;
    protected ASP.usercontrols_button_ascx ButtonCfg;
    protected ASP.usercontrols_button_ascx ButtonWindow;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabCam;
	
	// ----------------------------------------------------------------------

    private InterfacesAndClasses.HouseBaseAccess ccfg = null;

    /// <summary>
    /// These typed accessors give the page direct access to the profile, the application and the
    /// Config master.
    /// </summary>
    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)this.Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }

    public new ASP.masterpages_config_master Master
    {
        get { return (ASP.masterpages_config_master)base.Master; }
    }
	
    protected void Page_Init(object sender, EventArgs e)
	{
        // The entry comes from the query string, so it is checked against the config path before
        // ccfg is built. Everything later in the page reads from ccfg.
        this.ccfg = new InterfacesAndClasses.HouseBaseAccess(CombineEntryPath(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "4", "Actions.Config.xml"), Visi2Helper.UrlDecode(this.Request.QueryString["entry"])));
        
        // The caption shows the entry's description, or its name when there is none.
        this.ConfigTabCam.Title = "Kamera: " + HouseBaseHelper.GetDescriptionOrEntryName(this.ccfg);
        this.CameraPicture.Cam = this.ccfg.EntryName;
        this.CameraPicture.Width = VideoPanelWidth;
        // The default 700 x 525 is a 4:3 frame. It is used when the entry gives no snapshot size.
        this.CameraPicture.Height = 525;

        // Both values must exist. With only one of them the default height stays.
        if (this.ccfg.ExistsText("SnapWidth") && this.ccfg.ExistsText("SnapHeight"))
        {
            // The height keeps the snapshot's aspect ratio at a width of 700, using integer
            // division. For example, a 1280 x 720 snapshot gives 700 * 720 / 1280 = 393, and 640 x
            // 480 gives 525. If a value cannot be read, the fallback is the current 525 or 700.
            this.CameraPicture.Height = VideoPanelWidth * this.ccfg.ReadIntegerText("SnapHeight", this.CameraPicture.Height) / this.ccfg.ReadIntegerText("SnapWidth", this.CameraPicture.Width);
            // Very wide snapshots would give a thin strip, so the height never drops below 100.
            // For example, 4000 x 300 gives 52, which becomes 100.
            if (this.CameraPicture.Height < 100)
                this.CameraPicture.Height = 100;
        }
	}

    /// <summary>
    /// Joins entry onto basePath and returns the result only if it still lies under basePath.
    /// Anything else fails with HTTP 400.
    /// </summary>
    private static string CombineEntryPath(string basePath, string entry)
    {
        // If entry is rooted, Path.Combine returns entry alone. The check below then rejects it. A
        // null entry throws in Path.Combine.
        string combined = System.IO.Path.Combine(basePath, entry);
        // Trailing separators are trimmed so that the separator appended below is never doubled.
        string fullBase = System.IO.Path.GetFullPath(basePath).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar);
        string fullPath = System.IO.Path.GetFullPath(combined);
        // The path must equal the base, or start with the base followed by a separator. Without
        // the separator, a sibling name such as "Actions.Config.xml2" would pass. The comparison
        // ignores case.
        if (!string.Equals(fullPath, fullBase, StringComparison.OrdinalIgnoreCase)
            && !fullPath.StartsWith(fullBase + System.IO.Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(400, "Invalid entry.");
        }
        return combined;
    }
	
	// ----------------------------------------------------------------------

    protected void Page_Load(object sender, EventArgs e)
	{
        // Button: Konfigurationsseite
        if (!SecurityHelper.HasRight("panels_Configuration_Hardware_Definition", null))
        {
            // Without this right the configuration button is not rendered at all, so it cannot be
            // clicked.
            this.ButtonCfg.Visible = false;
        }
	}
	
	// ----------------------------------------------------------------------

    protected void ButtonWindow_OnClick(object sender, EventArgs e) 
    {
        // Snap anzeigen
        string link = "javascript:OpenPopup(";
        // The raw entry value sits inside a double-quoted JavaScript string.
        // JavaScriptStringEncode escapes quotes and backslashes so the value cannot end that
        // string.
        link = link + "\"/Panels/Computer/Assistants/VideoCamera/Panel_Camera_Snap.aspx?cam=" + HttpUtility.JavaScriptStringEncode(Request.QueryString["entry"]) + "\"";
        link = link + ", 'CameraSnap'";
        link = link + ", 640, 480);";

        // A startup script registered through the ScriptManager also runs after a partial
        // postback, so the popup opens from an asynchronous click as well.
        ScriptManager.RegisterStartupScript(this, this.GetType(), "open_window", link, true);
    }
    
	// ----------------------------------------------------------------------

    protected void ButtonCfg_OnClick(object sender, EventArgs e) 
    {
        // Konfiguration dieser Seite
        string page = PopUpInfo.Get(PopUpType.InternalAdvanced).ConfigPage;
        
        // EntryName als Parameter
        page = page + "?entry=" + Visi2Helper.UrlEncode(this.ccfg.EntryName);

        // Originalseite als Parameter
        page = page + "&OriginPage=" + Visi2Helper.UrlEncode(this.Request.RawUrl);

        // Konfigurationsseite popup
        ScriptManager.RegisterStartupScript(this, this.GetType(), "open_pagepickup", "OpenPopup(\"" + page + "\");", true);
    }
}
