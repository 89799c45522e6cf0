/*
 * Sets the captions of the ten category buttons in a dashboard widget pop-up from the shared
 * resource strings each time the control loads. The buttons themselves are the bootstrap button
 * controls declared in the designer partial.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Dashboard_DashboardWidgetPopUp : System.Web.UI.UserControl {
    /// <summary>
    /// Runs on every request, postbacks included, so each caption is reassigned from the resource
    /// class rather than kept from view state.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e) {
        Messurements.Text = Resources.Resource.ASSISTANT_CATEGORY_MESSUREMENTS;
        AttendSim.Text = Resources.Resource.ASSISTANT_ATTEND_SIM_SHORT;
        Scenes.Text = Resources.Resource.TAB_ASSISTANT_SUB_SCENES;
        Relais.Text = Resources.Resource.CONFIG_RELAIS_TAB;
        Shutters.Text = Resources.Resource.CONFIG_VISU_CHOICE_SHUTTER;
        Directors.Text = Resources.Resource.HOUSEBASE_TYPE_DIRECTOR_SHORT;
        Dimmers.Text = Resources.Resource.HOUSEBASE_TYPE_DIMMER_SHORT;
        Memos.Text = Resources.Resource.CONFIG_MEMO;
        Audio.Text = Resources.Resource.AUDIO;
        Alarm.Text = Resources.Resource.ALARM;
    }
}
