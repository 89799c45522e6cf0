/*
 * Shows one HBMeteo reading as a dashboard widget. Setting Meteo fills the labels, tags the panel
 * with the widget type and entry name for the client's polling, and registers its init script.
 * Because _meteo is a plain field, the host must set Meteo on every request, including the
 * postback that reaches ButtonDataClicked.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Sensors;

/// <summary>
/// Zeigt einen aktuellen Messwert als Widget im Dashboard
/// </summary>
public partial class Panels_Computer_Dashboard_WidgetMeteo : System.Web.UI.UserControl
{
    private HBMeteo _meteo;
    private string referrer;

    public HBMeteo Meteo
    {
        get { return _meteo; }
        set
        {
            _meteo = value;
            TemperatureDisplay.Text = _meteo.ActValue.ToString("##.00");
            UnitLabel.Text = _meteo.Unit;
            MeteoPanel.Attributes["type"] = HBDashboard.WidgetType.Meteo.ToString("G");
            MeteoPanel.Attributes["entryName"] = _meteo.EntryName;
            // The script key includes the entry name, so several meteo widgets on one page each
            // register their own InitMeteo call.
            ScriptManager.RegisterStartupScript(Page, GetType(), "initMemo" + _meteo.EntryName, "InitMeteo('" + MeteoPanel.ClientID + "');", true);
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        referrer = Request.RawUrl;
    }

    #region Event-Methods

    protected void ButtonDataClicked(object sender, EventArgs e)
    {
        var rd = ResolveClientUrl("~/Panels/Computer/Assistants/SetMeteo/ShowMeteoData.aspx");
        rd += "?entryname=" + Visi2Helper.UrlEncode(_meteo.EntryName);
        rd += "&BackAds=" + Visi2Helper.UrlEncode(referrer);
        // The data page opens in the current iframe through client script, with the page's URL
        // passed as BackAds.
        ScriptManager.RegisterStartupScript(Page, this.GetType(), "redirect", "top.setUrlOfCurrentIframe('" + rd + "');", true);
    }
    #endregion
}
