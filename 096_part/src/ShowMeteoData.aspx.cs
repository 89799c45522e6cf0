/*
 * Shows the measured values of the meteo entry named in the EntryName query string, next to a
 * graph whose time selector is hidden. The values appear as a grid with Min, Avg and Max columns
 * and one row per value name. The grid and the graph's entry are set only on the first request.
 * The back button returns to the address given in BackAds, but only when IsLocalUrl accepts it,
 * and the button is hidden when no address was given.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI.WebControls;
using HouseBaseData.Sensors;
using Resources;

public partial class Panels_Computer_Assistants_SetMeteo_ShowMeteoData : Visi2PageBase
{
    #region Page_Init(object sender, EventArgs e)

    protected void Page_Init(object sender, EventArgs e)
    {
        Graph.HideTimeSlecter();
    }

    #endregion

    #region Page_Load(object sender, EventArgs e)

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!string.IsNullOrWhiteSpace(Request.QueryString["EntryName"]))
        {
            Meteo = HBMeteo.FindByEntryName(Visi2Helper.UrlDecode(Request.QueryString["EntryName"]));

            // An entry name that finds no meteo leaves Desc unchanged and shows no values.
            if (Meteo != null)
            {
                Desc.Text = Meteo.DisplayName + " " + Resource.CONFIG_METEO_MESSUREMENTS;

                if (!IsPostBack)
                {
                    // Read only on the first request; postbacks reuse the value kept in view state for
                    // the back button.
                    Referer = Visi2Helper.UrlDecode(Request.QueryString["BackAds"]);
                    LoadMeteoValues();
                    Graph.Meteo = Meteo;
                }
            }
        }
        else
        {
            Desc.Text = Resource.CONFIG_METEO_MSG_ERR_METEO_NOT_FOUND;
        }

        if (string.IsNullOrWhiteSpace(Referer))
        {
            buttonBack.Visible = false;
        }
    }
  
    #endregion

    #region LoadMeteoValues()

    private void LoadMeteoValues()
    {
        // Without stored value data the method returns before the placeholder is cleared.
        if (!Meteo.ValueDataExists())
        {
            return;
        }

        PlaceHolderShowMeteoData.Controls.Clear();

        var cachedNode = Meteo.ValueData();
        // Sorts by the date the node gives each key, then by suffix, with Min before Avg before
        // anything else, so each row's cells follow the Min, Avg, Max header order.
        var values = (from kvp in cachedNode.Values orderby cachedNode.GetEntryDateTime(kvp.Key), (kvp.Key.EndsWith("Min") ? 1 : (kvp.Key.EndsWith("Avg") ? 2 : 3)) select kvp).ToList();

        var drawnValues = new List<string>();

        // An empty value list shows one 300 px panel with the no-data text instead of the grid.
        if (!values.Any())
        {
            Panel TempPanel = new Panel { Width = 300 };
            TempPanel.Attributes["style"] = "float:left;";
            Label noValuesLabel = new Label { Text = Resource.CONFIG_METEO_TRIGGER_NO_MESSURMENT_DATA };
            TempPanel.Controls.Add(noValuesLabel);
            PlaceHolderShowMeteoData.Controls.Add(TempPanel);
            return;
        }

        // The header row is a blank 100 px cell above the row labels, then the three column
        // titles, followed by a clearing panel.
        Panel EmptyPanel = new Panel { Width = 100 };
        EmptyPanel.Attributes["style"] = "float:left;width:100px;height:10px;";
        PlaceHolderShowMeteoData.Controls.Add(EmptyPanel);
        PlaceHolderShowMeteoData.Controls.Add(AddHeaderPanel("Min"));
        PlaceHolderShowMeteoData.Controls.Add(AddHeaderPanel("Avg"));
        PlaceHolderShowMeteoData.Controls.Add(AddHeaderPanel("Max"));


        EmptyPanel = new Panel { Width = 0 };
        EmptyPanel.Attributes["style"] = "clear:both;";
        PlaceHolderShowMeteoData.Controls.Add(EmptyPanel);

        var unitString = Meteo.Unit;
        foreach (var keyValuePair in values)
        {
            // The three words are removed wherever they occur, so "OutsideMin", "OutsideAvg" and
            // "OutsideMax" share the row label "Outside"; the first key with a new label starts a
            // new row.
            string shortPanelText = keyValuePair.Key.Replace("Min", "").Replace("Max", "").Replace("Avg", "");
            if (!drawnValues.Contains(shortPanelText))
            {
                EmptyPanel = new Panel { Width = 0 };
                EmptyPanel.Attributes["style"] = "clear:both;";
                PlaceHolderShowMeteoData.Controls.Add(EmptyPanel);
                PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(shortPanelText, shortPanelText));
                drawnValues.Add(shortPanelText);
            }
            // Cuts the text one digit after the point: in "21.456" the point is at index 2, so
            // Substring(0, 4) gives "21.4"; the tooltip keeps the full value.
            var valueText = (keyValuePair.Value.Contains('.') ? keyValuePair.Value.Substring(0, (keyValuePair.Value.IndexOf('.') + 2)) : keyValuePair.Value) + " " + unitString;
            var toolTip = keyValuePair.Value + " " + unitString;
            PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(valueText, toolTip));
        }
    }

    #endregion

    #region AddHeaderPanel(string headerText)

    private static Panel AddHeaderPanel(string headerText)
    {
        Panel HeaderPanel = new Panel { Width = 100, CssClass = "valueDescContainer" };
        Label newLabel = new Label { Text = headerText };
        HeaderPanel.Controls.Add(newLabel);
        return HeaderPanel;
    }

    #endregion

    #region AddValuePanel(string valueText, string tooltip)

    private static Panel AddValuePanel(string valueText, string tooltip)
    {
        Panel ValuePanel = new Panel { Width = 100, CssClass = "valueLabelContainer" };
        Label newLabel = new Label { Text = valueText, ToolTip = tooltip };
        ValuePanel.Controls.Add(newLabel);
        return ValuePanel;
    }

    #endregion

    public HBMeteo Meteo { get; set; }

    protected void buttonBack_OnClick(object sender, EventArgs e)
    {
        // If IsLocalUrl refuses the address, the click does nothing.
        if (!IsLocalUrl(Referer))
        {
            return;
        }

        Response.Redirect(Referer);
    }

    private bool IsLocalUrl(string url)
    {
        // Rejects empty values and addresses starting with "//", "/\" or "\", which browsers can
        // read as pointing to another host.
        if (string.IsNullOrWhiteSpace(url) || url.StartsWith("//") || url.StartsWith("/\\") || url.StartsWith("\\"))
        {
            return false;
        }

        Uri uri;
        if (Uri.TryCreate(url, UriKind.Relative, out uri))
        {
            return true;
        }

        // An absolute address passes only if it uses http or https and has the same host as this
        // request, compared without regard to case.
        return Uri.TryCreate(url, UriKind.Absolute, out uri)
               && (uri.Scheme == Uri.UriSchemeHttp || uri.Scheme == Uri.UriSchemeHttps)
               && string.Equals(uri.Host, Request.Url.Host, StringComparison.OrdinalIgnoreCase);
    }
}
