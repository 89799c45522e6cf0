/*
 * Base class for the audio widget. Its Page_Load syncs ButtonPlayStop's icon with Tube, tags
 * AudioPanel with the widget type and entry name, and registers InitAudio for the browser.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI.WebControls;
using System.Web.Profile;
using System.Web.SessionState;

using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using Newtonsoft.Json;



public class Panels_Computer_Dashboard_WidgetAudio : System.Web.UI.UserControl
{
    #region PROPERTIES

        protected DefaultProfile Profile => (DefaultProfile) this.Context.Profile;
        protected ASP.global_asax ApplicationInstance => (ASP.global_asax)this.Context.ApplicationInstance;

    #endregion

    #region FIELDS

        protected ASP.usercontrols_bootstrapbutton_ascx ButtonUp;
        protected ASP.usercontrols_bootstrapbutton_ascx ButtonPlayStop;
        protected ASP.usercontrols_bootstrapbutton_ascx ButtonOn;
        protected System.Web.UI.HtmlControls.HtmlGenericControl AudioPanel;

        public HBMediaTube Tube { get; set; }

    #endregion

    #region INIT

        protected void Page_Load(object sender, EventArgs e)
        {
        // Needs Tube to be set before load. The button starts as tmi-play and switches to
        // tmi-pause while Tube.IsPlaying is true.
        ButtonPlayStop.Icon = Tube.IsPlaying ? "tmi-pause" : "tmi-play";

        this.AudioPanel.Attributes["type"] = HBDashboard.WidgetType.AudioPlayer.ToString("G");
        this.AudioPanel.Attributes["entryName"] = Tube.EntryName;

        // Keying the script by entry name registers one InitAudio call per tube, so several audio
        // widgets on a page each initialize their own panel.
        System.Web.UI.ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "initAudio" + Tube.EntryName, "InitAudio('" + this.AudioPanel.ClientID + "');", true);
        }

        #endregion
}
