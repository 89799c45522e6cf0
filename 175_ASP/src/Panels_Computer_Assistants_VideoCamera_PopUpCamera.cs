using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;

/// <summary>
/// Summary description for Panels_Computer_Assistants_VideoCamera_PopUpCamera
/// </summary>
public class Panels_Computer_Assistants_VideoCamera_PopUpCamera : Visi2PageBase
{
    private HouseBaseAccess m_currentCamera = null;
    
    private string m_recScript;

    protected ASP.usercontrols_refreshpicture_ascx CamPic;
    protected ASP.usercontrols_button_ascx ButtonViewCamPic;
    protected ASP.usercontrols_button_ascx ButtonHistory;
    protected ASP.usercontrols_button_ascx ButtonRec;
    protected ASP.usercontrols_button_ascx ButtonCfg;

    /// <summary>
    /// Page load, reads the camera's configuration and sets up the picture and buttons
    /// </summary>
    protected void Page_Load( object sender, EventArgs e )
    {
        string absName = HttpUtility.UrlDecode( Request.QueryString["ABSName"] );
        if( HasParentSegment( absName ) )
        {
            throw new HttpException( 400, "Bad Request" );
        }

        m_currentCamera = new HouseBaseAccess( Visi2Helper.HouseBasePath + absName );
        
        if( !IsPostBack )
        {
            // Get current picture source
            Referer = ( Request.UrlReferrer != null ) ?
                Request.UrlReferrer.ToString() :
                string.Empty;
        }

        // For a regular user the CamerConfig.aspx is overkill as it allows other webpage and system configuration
        if( !SecurityHelper.HasRight( "SH_Camera_Config", null ) )
        {
            ButtonCfg.Visible = false;
        }

        // Initialize Camera's Source
        CamPic.Source = Request.QueryString["CamName"] + "/jpeg";

        // Update the refresh rate
        int refreshPerMinute = m_currentCamera.ReadIntegerText( "ConfigCameraPicRefreshRate", 60 );
        if( refreshPerMinute > 0 ) CamPic.RefreshSpeedInMillis = (int)( 60f / ( (float)refreshPerMinute ) * 1000f );
        if( CamPic.RefreshSpeedInMillis < 100 ) CamPic.RefreshSpeedInMillis = 100;

        m_recScript = m_currentCamera.ReadText( "ONVIFRecordScript", string.Empty );
        if( !string.IsNullOrWhiteSpace( m_recScript ) )
        {
            ButtonRec.Tooltip = m_recScript;
        }

        ButtonRec.Visible = !string.IsNullOrWhiteSpace( m_recScript );
    }

    /// <summary>
    /// Tells whether the entry name contains a segment that climbs to a parent level
    /// </summary>
    private static bool HasParentSegment( string name )
    {
        if( name == null ) return false;
        foreach( string segment in name.Split( '/', '\\' ) )
        {
            if( segment.Contains( ".." ) && segment.Trim( ' ', '.' ).Length == 0 ) return true;
        }
        return false;
    }

    /// <summary>
    /// Create new window with full camera stream
    /// </summary>
    protected void ButtonViewCamPicClicked( object sender, EventArgs e )
    {
        // Sent via URL, so must escape the name
        string url = "Panels/Computer_assistants/VideoCamera/CameraWindow.aspx?Camera=" + Visi2Helper.UrlEncode( m_currentCamera.EntryName );

        url += "&HistoryAbsName=";

        url += Visi2Helper.UrlEncode( Referer );

        // Open full picture of context's camera in a new browser
        ClientScript.RegisterStartupScript( GetType(), string.Empty, ScriptHelper.GetScriptNewParentPage( url, m_currentCamera.EntryName, Referer ) );
    }

    /// <summary>
    /// Open camera history for what the info provider believes is the current source
    /// </summary>
    protected void ButtonHistory_Click( object sender, EventArgs e )
    {
        string buttonParamAbsName = m_currentCamera.ReadText( "ONVIFHistoryLink", string.Empty );
        if( string.IsNullOrEmpty( buttonParamAbsName ) ) buttonParamAbsName = m_currentCamera.ReadText( "DlinkHistoryLink", string.Empty );
        if (string.IsNullOrEmpty(buttonParamAbsName)) buttonParamAbsName = m_currentCamera.ReadText("EthernetHistoryLink", string.Empty);
        if( string.IsNullOrEmpty( buttonParamAbsName ) ) buttonParamAbsName = m_currentCamera.ReadText( "GenericHistoryLink", string.Empty );
        
        string url = "Panels/Computer_assistants/VideoCamera/ViewVideoCamera.aspx?FileAbsName=" + buttonParamAbsName;
        ClientScript.RegisterStartupScript( GetType(), string.Empty, ScriptHelper.GetScriptNewParentPage( url, m_currentCamera.EntryName, Referer ) );
    }

    /// <summary>
    /// Runs the camera's configured recording script
    /// </summary>
    protected void ButtonRec_Click( object sender, EventArgs e )
    {
        Visi2Helper.ScriptRunner.RunScript( m_recScript );
    }

    /// <summary>
    /// Sends user to configuration panel
    /// </summary>
    protected void ButtonCfgClicked( object sender, EventArgs e )
    {
        string url = PopUpInfo.Get( PopUpType.CAMERA ).ConfigPage;
        url += "?entry=" + Visi2Helper.UrlEncode( m_currentCamera.EntryName );
        url += "&previousPage=" + Visi2Helper.UrlEncode( Referer );

        ClientScript.RegisterStartupScript( GetType(), String.Empty, "window.location.href='" + url + "'", true );
    }
}
