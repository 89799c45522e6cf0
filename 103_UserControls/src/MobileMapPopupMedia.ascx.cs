/*
 * Media popup: on each load it makes sure the media script is referenced on the page's
 * ScriptManager, hands the HBMediaTube to the audio play area, and registers a delayed script that
 * restyles the slider and the volume container.
 */
using HouseBaseData;
using HouseBaseData.Actors;
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public class Mobile_UserControls_MobileMapPopupMedia : System.Web.UI.UserControl
{
    #region Members

    protected ASP.panels_computer_media_audioplay_ascx PlayArea;

    private HBMediaTube _hbNode;

    #endregion

    #region Eventhandler

    protected void Page_Load(object sender, EventArgs e)
    {
        AddScriptReferences();

        UpdateData();
    }

    #endregion

    #region Instance Properties

    public HBMediaTube HbNode
    {
        get { return _hbNode; }
        set { _hbNode = value; }
    }
    #endregion

    #region Private Methods

    private void UpdateData()
    {

        PlayArea.Tube = _hbNode;

        // Restyles the .ui-slider-range and .playVolumeConainer elements 100 ms after the startup
        // script runs.
        string script = "setTimeout(function(){ $('.ui-slider-range').css('display', 'block').css('top', '-16px').css('position', 'relative');$('.playVolumeConainer').css('padding-left','0px').css('padding-right','0px');},100);";
        // Registered under a fixed type and key, so repeated registrations on the same page emit
        // the script once.
        ScriptManager.RegisterStartupScript(this, GetType(), "setupPlayerMobile", script, true);
          
    }


    private void AddScriptReferences()
    {
        
        ScriptManager scriptManager = ScriptManager.GetCurrent(this.Page);
        // Without a ScriptManager on the page, the reference is skipped silently.
        if (scriptManager != null)
        {
            
            ScriptReference newMediaRef = new ScriptReference("~/scripts/altavio-newMedia.js");
            if (!scriptManager.Scripts.Contains(newMediaRef))
            {
                scriptManager.Scripts.Add(newMediaRef);
            }
        }
    }

    #endregion
}
