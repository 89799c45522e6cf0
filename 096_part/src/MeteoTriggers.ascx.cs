/*
 * Lists the triggers of the meteo entry in Meteo, which must be set before the load, as one child
 * control per trigger, between labels showing the entry's maximum at the top and its minimum at
 * the bottom. The list is rebuilt on every load, and again after Save has each child store its
 * edits, so it shows what is stored. Adding a trigger creates it on the entry and reloads the page
 * through a redirect.
 */
using System;
using System.Text.RegularExpressions;
using System.Web.UI;
using HouseBaseData.Sensors;
using HouseBaseData.Sensors.Meteo;

public partial class Panels_Computer_Assistants_SetMeteo_MeteoTriggers : UserControl
{
    #region Page_Load(object sender, EventArgs e)

    protected void Page_Load(object sender, EventArgs e)
    {
        TopLabel.Text = Meteo.MaxValue + " " + Meteo.Unit;
        TopLabel.ToolTip = "Max: " + Meteo.MaxValue + " " + Meteo.Unit;

        BotLabel.Text = Meteo.MinValue + " " + Meteo.Unit;
        BotLabel.ToolTip = "Min: " + Meteo.MinValue + " " + Meteo.Unit;

        // Runs on postbacks too, because dynamically added controls must exist again before their
        // posted values can be read.
        LoadTriggers();
    }

    #endregion

    #region LoadTriggers()

    private void LoadTriggers()
    {
        PlaceHolderTriggers.Controls.Clear();

        foreach (HBMeteoTriggers trigger in Meteo.FindAllTriggers())
        {
            var controlTrigger = (Panels_Computer_Assistants_SetMeteo_MeteoTrigger)LoadControl("~/Panels/Computer/Assistants/SetMeteo/MeteoTrigger.ascx");
            // Named by its place, so the list rebuilt after Save posts back under the names the next request gives it.
            controlTrigger.ID = "Trigger" + PlaceHolderTriggers.Controls.Count;
            controlTrigger.Trigger = trigger;
            controlTrigger.MeteoEntryName = Meteo.EntryName;
            controlTrigger.MinValue = Meteo.MinValue;
            controlTrigger.MaxValue = Meteo.MaxValue;
            // An empty rule, or one that IsSimpleRegex matches, opens in simple mode; any other
            // rule text sets the flag to false.
            controlTrigger.IsSimpleMode = string.IsNullOrWhiteSpace(trigger.Rule) || IsSimpleRegex.IsMatch(trigger.Rule);

            PlaceHolderTriggers.Controls.Add(controlTrigger);
        }
    }

    #endregion

    public void Save()
    {
        // The cast holds because LoadTriggers puts only trigger controls into the placeholder.
        foreach (Panels_Computer_Assistants_SetMeteo_MeteoTrigger trigger in PlaceHolderTriggers.Controls)
        {
            trigger.Save();
        }

        LoadTriggers();
    }

    public HBMeteo Meteo { get; set; }

    /// <summary>
    /// Matches one comparison, ignoring case, such as "VALUE &gt; 5.5", or two joined by OR, such
    /// as "value &lt; -3 OR VALUE &gt; 10"; "VALUE &gt; 5 AND VALUE &lt; 10" does not match.
    /// </summary>
    public Regex IsSimpleRegex = new Regex(@"(?i)^\bVALUE\b\s*[<>]{1}\s*[-]{0,1}\d+[.]{0,1}\d*\s*OR\s*\bVALUE\b\s*[<>]{1}\s*[-]{0,1}\d+[.]{0,1}\d*$|^(?i)^\bVALUE\b\s*[<>]{1}\s*[-]{0,1}\d+[.]{0,1}\d*\s*$");

    protected void AddTrigger_OnClick(object sender, EventArgs e)
    {
        // A null result means the entry could not create the trigger.
        var obj = Meteo.CreateNewTrigger("New" + DateTime.Now.Year + DateTime.Now.Month + DateTime.Now.Day + DateTime.Now.Second + DateTime.Now.Millisecond);
        if (obj == null)
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_METEO_MSG_ERR_CREATE_TRIGGER) + "');", true);
            return;
        }
        var url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "GoToTrigger", "YesPleaseThankYouKindly");
        Response.Redirect(url);
    }
}
