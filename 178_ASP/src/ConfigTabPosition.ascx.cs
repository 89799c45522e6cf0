/*
 * Renders a sensor's position history as one HTML line per entry and adds a download link to the
 * sensor's position log file when that file exists. Page_Init loads the client scripts, adding the
 * map script only when the query string says the sensor has positions, and sets the tab title.
 * Page_Load builds the history markup and asks the browser to call findOutAddresses once the page
 * has loaded. HbSensor must be assigned before Page_Init for the title to be set, and before
 * Page_Load, which uses it with no null check.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData.Sensors;
using System.IO;

// <summary>
// Tabblatt für Positions
// </summary>
public partial class UserControls_Config_ConfigTabPosition : System.Web.UI.UserControl
{
  private HBSensor _hbSensor;

  protected void Page_Init(object sender, System.EventArgs e)
  {
    bool hasPosition = false;
    // A missing, empty or unparsable HasPosition value leaves hasPosition false, so the map script
    // is not loaded.
    if (!string.IsNullOrEmpty(Request.QueryString["HasPosition"]))
    {
      bool.TryParse(Visi2Helper.UrlDecode(Request.QueryString["HasPosition"]), out hasPosition);
    }

    ScriptManager sc = ScriptManager.GetCurrent(this.Page);
    AddScriptReference(sc, "~/scripts/positioning/positions.js?rev16382");

    if (hasPosition)
    {
      AddScriptReference(sc, "https://maps.googleapis.com/maps/api/js?v=3&key=YOUR_GOOGLE_MAPS_API_KEY&liberies=geometry");
    }

    InitTab();
  }

  public HBSensor HbSensor
  {
    get { return _hbSensor; }
    set { _hbSensor = value; }
  }

  protected void Page_Load(object sender, System.EventArgs e)
  {
    string text = string.Empty;
    int cnt = 0;
    // Only entries that carry a position raise cnt. Because the check uses cnt++ < 10, the first
    // ten such entries get the extra "resolve" class (cnt 0 to 9) and later ones do not.
    foreach (HBSensor.PositionData pd in _hbSensor.LoadPositionHistory(200, 100, false))
    {
      text += pd.DateTime + " ";
      if (pd.HasPosition)
      {
        string spanClass = "coordinates";
        if (cnt++ < 10)
        {
          spanClass += " resolve";
        }
        // Coordinates use the invariant culture with four decimals, so 47.123456 becomes "47.1235"
        // and the separator stays a dot on every server culture.
        text += " <a target='_blank' href='" + HttpUtility.HtmlAttributeEncode(pd.PositionAsGoogleLink) + "'>" +
          "<span class='" + spanClass + "'>" +
          pd.Latitude.ToString("0.0000", System.Globalization.CultureInfo.InvariantCulture) + "," + pd.Longitude.ToString("0.0000", System.Globalization.CultureInfo.InvariantCulture) +
          "</span></a>";
        if (!string.IsNullOrEmpty(pd.RSSI))
        {
          text += " RSSI=" + HttpUtility.HtmlEncode(pd.RSSI) + "db";
        }
        if (!string.IsNullOrEmpty(pd.SNR))
        {
          text += " SNR=" + HttpUtility.HtmlEncode(pd.SNR);
        }
      }
      else
      {
        // An entry with no position shows its raw line, HTML-encoded, so its text cannot inject
        // markup.
        text += HttpUtility.HtmlEncode(pd.OriginalLine);
      }

      text += "<br/>";
    }

    LabelPositions.Text = text;

    // Registered under a fixed key, so the call is emitted only once per page.
    ScriptManager.RegisterStartupScript(this, this.GetType(),
    "updateaddresses",
    "findOutAddresses();",
    true);

    string filePath = Path.Combine(_hbSensor.HouseBasePath, "PositionLog.txt");
    // The link is added only when PositionLog.txt exists in the sensor's HouseBasePath. The full
    // path is URL-encoded into the File query parameter.
    if (File.Exists(filePath))
    {
      string link = "/Visi2/_Library/File.aspx?File=" + Visi2Helper. UrlEncode(filePath);
      string linkText = Resources.Resource.DOWNLOAD_FILE + " " + Path.GetFileName(filePath);

      HyperLink hl = new HyperLink();
      hl.NavigateUrl = link;
      hl.Text = linkText;
      hl.Target = "_blank";
      hl.Attributes["style"] = "font-family: Roboto;font-size:normal";

      this.PlaceHolderBottom.Controls.Add(new Literal { Text = "<br/>" });
      this.PlaceHolderBottom.Controls.Add(hl);
    }
  }

  /// <summary>
  /// Adds the reference only if the collection does not already report containing it.
  /// </summary>
  private void AddScriptReference(ScriptManager sm, string path)
  {
    ScriptReference sr = new ScriptReference(path);
    if (!sm.Scripts.Contains(sr))
    {
      sm.Scripts.Add(sr);
    }
  }

  /// <summary>
  /// Charakteristiken am Tab vordefinieren
  /// </summary>
  private void InitTab()
  {
    // With no sensor the title keeps its markup value.
    if (null == _hbSensor)
    {
      return;
    }

    // Titel initialisieren
    ConfigTabPosition.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + _hbSensor.DisplayName;
  }

  /// <summary>
  /// Gibt den Bezeichner des Tabs zurück oder setzt diesen
  /// </summary>
  public string Tab
  {
    get { return ConfigTabPosition.Tab; }
    set { ConfigTabPosition.Tab = value; }
  }

  /// <summary>
  /// Gibt den Titel des Tabs zurück oder setzt den
  /// </summary>
  public string Title
  {
    get { return ConfigTabPosition.Title; }
    set { ConfigTabPosition.Title = value; }
  }

  /// <summary>
  /// Gibt den Untertitel des Tabs zurück oder setzt den
  /// </summary>
  public string Subtitle
  {
    get { return ConfigTabPosition.Subtitle; }
    set { ConfigTabPosition.Subtitle = value; }
  }

  /// <summary>
  /// Gibt die Kontrolle des ConfigTab-UserControls zurück
  /// </summary>
  public UserControls_Config_ConfigTabControl ControlConfigTab
  {
    get { return ConfigTabPosition; }
  }

  /// <summary>
  /// Speichert Werte
  /// </summary>
  public void Save()
  {
  }
}
