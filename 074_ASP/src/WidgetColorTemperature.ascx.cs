/*
 * Binds a color-temperature slider and three preset buttons to one dimmer's temperature range. It
 * also tags the wrapping panel as a dimmer widget and queues client script that initializes the
 * panel. The owner must assign Dimmer before Page_Load, which reads it without a null check.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;

public class Panels_Computer_Dashboard_WidgetColorTemperature : System.Web.UI.UserControl
{
    protected ASP.usercontrols_bootstrapbutton_ascx offBtn;
    protected ASP.usercontrols_bootstrapbutton_ascx halfBtn;
    protected ASP.usercontrols_bootstrapbutton_ascx onBtn;
    protected UserControls_NewSlider colorTemperatureSlider;
    protected HtmlGenericControl ColorTemperaturePanel;

    public HBDimmer Dimmer { get; set; }

    protected DefaultProfile Profile { get { return (DefaultProfile) Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax) Context.ApplicationInstance; } }

    protected void Page_Load(object sender, EventArgs e)
    {
        var val = Dimmer.ProcTemperature;
        colorTemperatureSlider.Value = Dimmer.ProcTemperature;
        // The CT_ prefix keeps this slider's identifier distinct from the brightness widget's
        // slider, which uses the bare entry name for the same dimmer.
        colorTemperatureSlider.Identifier = "CT_" + Dimmer.EntryName;
        colorTemperatureSlider.Min = Dimmer.MinTemperature;
        colorTemperatureSlider.Max = Dimmer.MaxTemperature;
        
        offBtn.ClientClick = $"setSliderValue('{colorTemperatureSlider.Identifier}',{Dimmer.MinTemperature});";
        // The middle preset is the mean of the two bounds, e.g. min 2700 and max 6500 give 9200/2
        // = 4600.
        halfBtn.ClientClick = $"setSliderValue('{colorTemperatureSlider.Identifier}',{(Dimmer.MaxTemperature+Dimmer.MinTemperature)/2});";
        onBtn.ClientClick = $"setSliderValue('{colorTemperatureSlider.Identifier}',{Dimmer.MaxTemperature});";
        
        ColorTemperaturePanel.Attributes["type"] = HBDashboard.WidgetType.DIMMER.ToString("G");
        ColorTemperaturePanel.Attributes["entryName"] = Dimmer.EntryName;

        // Startup scripts are keyed by control type plus key, so this widget and the brightness
        // widget can both register for one dimmer. The script calls InitDimmer only if the page
        // defines it, after 200 ms, passing the URL-encoded identifier and the temperature read at
        // load, joined by a semicolon.
        ScriptManager.RegisterStartupScript(Page, GetType(), "initDimmer" + HBNode.MakeCompatibleFilename(Dimmer.EntryName),
            "if($.isFunction(window['InitDimmer'])){setTimeout(function(){InitDimmer('" + ColorTemperaturePanel.ClientID + "','" +
            Visi2Helper.UrlEncode(colorTemperatureSlider.Identifier) + ";" + val + "');},200);}", true);
    }
}
