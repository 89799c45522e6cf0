/*
 * Renders and saves the configuration page for one meteo sensor, found by the entryname query
 * value. Page_Init loads the sensor, shares its house base store with the embedded config tabs,
 * fills the form, and builds the measurement table and the two multi-button selectors. Optional
 * setting rows are hidden when the sensor has no stored value for them. SaveClicked later writes
 * back only the rows still visible. Further handlers delete recordings, unlock the value type list
 * and move the sensor to history version 10.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Sensors;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using GlobalParameters = HouseBaseData.GlobalParameters;

public partial class Panels_Computer_Assistants_SetMeteo_ConfigMeteo : Visi2PageBase
{
    /// <summary>
    /// Decoded entryname query value; stays null when the query has no entryname.
    /// </summary>
    private string _entryname;
    /// <summary>
    /// House base store at the sensor's path, shared by every config tab and used for file paths
    /// and the Width setting.
    /// </summary>
    private HouseBaseAccess _hba;
    /// <summary>
    /// Sensor loaded in Page_Init; every later handler reads and writes through this instance.
    /// </summary>
    private HBMeteo _meteo;


    protected void Page_Init(object sender, EventArgs e)
    {
        // Subscribed on each request so the master page's save button reaches this page after a
        // postback.
        Master.SaveClicked += SaveClicked;

        if (!string.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
        }

        // Everything below depends on this lookup, since each field and the store path come from
        // the found sensor.
        _meteo = HBMeteo.FindByEntryName(_entryname);
        _hba = new HouseBaseAccess(_meteo.HouseBasePath);

        // All five tabs share one store instance, so their Save calls in SaveClicked write to the
        // same house base.
        ConfigTabCommon.Hba = _hba;
        ConfigTabVisu.Hba = _hba;
        ConfigTabPrg.Hba = _hba;
        ConfigTabInterface.Hba = _hba;
        ConfigTabFunctionDesc.Hba = _hba;

        ConfigTabMeteo.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + _meteo.DisplayName;

        TextBoxValueDescription.Text = _meteo.ValueDescription;
        TextBoxUnit.Text = _meteo.Unit;
        // The helper selects the stored format, or inserts it first if the list lacks it, so a
        // custom format survives a round trip.
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxValueFormat, _meteo.ValueFormat);

        TextBoxValueType.Text = _meteo.ValueType;
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxValueType, _meteo.ValueType);
        
        FloatMinValue.FloatValue = _meteo.MinValue;
        FloatMaxValue.FloatValue = _meteo.MaxValue;
        boolSetAutoMinMax.BoolValue = _meteo.UseAutoMinMax;
        
        FloatDiagrInterval.FloatValue = _meteo.DiagramInterval;

        PrgAdjustRule.Program = _meteo.AdjustRule;
        // Tells the program editor that the adjust rule must yield a float.
        PrgAdjustRule.PrgReturnType = "float";

        // Each optional row is shown only when the sensor already stores that key. SaveClicked
        // checks the same Visible flags, so a hidden row is never written back.
        if (!_meteo.ExistsText("ValueFactor"))
        {
            ConfigRowCorrectionFactor.Visible = false;
        }
        else
        {
            FloatCorrectionFactor.FloatValue = _meteo.ValueFactor;
        }

        if (!_meteo.ExistsText("ValueOffset"))
        {
            ConfigRowCorrectionOffset.Visible = false;
        }
        else
        {
            FloatCorrectionOffset.FloatValue = _meteo.ValueOffset;
        }

        if (!_meteo.ExistsText("EISDataType"))
        {
            ConfigRowEISDataType.Visible = false;
        }
        else
        {
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxEISDataType, _meteo.EISDataType);
        }

        if (!_meteo.ExistsText("ReceptionTimeoutTimeInSec"))
        {
            ConfigRowReceptionTimeout.Visible = false;
        }
        else
        {
            IntegerReceptionTimeoutTimeInSec.IntValue = _meteo.ReceptionTimeoutTimeInSec;
            // The checkbox asks whether the timeout is visible, so it holds the inverse of the
            // stored hidden flag; SaveClicked inverts it again.
            BoolReceptionTimeoutVisible.BoolValue = !_meteo.IsReceptionTimeoutHidden;
        }

        UpdateRecordingsInfos();

        // The trigger script is registered only when the page has a ScriptManager.
        var scriptManager = ScriptManager.GetCurrent(Page);
        if (scriptManager != null)
        {
            scriptManager.Scripts.Add(new ScriptReference(Page.ResolveUrl("~/scripts/altavio-meteoTrigger.js?rev16382")));
        }

        LoadMeteoValues();

        meteoTriggers.Meteo = _meteo;

        // Redirecting resets GoToTrigger to empty and sets selectedTab to 5. The next request then
        // skips this branch and does not redirect again.
        if (!string.IsNullOrEmpty(Request.QueryString["GoToTrigger"]))
        {
            SwitchToTab(5);
        }

        //filter multibutton control
        MultiButtonDisplayValue.AllowMultipleSelection = false;
        // The selector is rebuilt on every request, but its selection is set from the sensor only
        // on the first load, so a posted-back choice is kept.
        MultiButtonDisplayValue.SymbolColor = "FFFFFF";
        MultiButtonDisplayValue.SymbolOffsetY = 7;
        MultiButtonDisplayValue.Color = "4F5D65";
        MultiButtonDisplayValue.Margin = 3;
        MultiButtonDisplayValue.Size = 40;
        MultiButtonDisplayValue.Width = 100;
        MultiButtonDisplayValue.OffsetY = 10;
        MultiButtonDisplayValue.OffsetX = 26;
        MultiButtonDisplayValue.FontSize = "14";
        MultiButtonDisplayValue.UseInitialMargin = true;
        MultiButtonDisplayValue.Buttons = new List<UserControls_MultiButtonControl.ButtonElement>
        {
            new UserControls_MultiButtonControl.ButtonElement { Name="3",  Description= Resources.Resource.ALL,  BGPressedColor=GlobalParameters.DefaultGreenColorAsHex, TextPressedColor = "ffffff"},
            new UserControls_MultiButtonControl.ButtonElement { Name="0",  Description = Resources.Resource.AVERAGE, BGPressedColor=GlobalParameters.DefaultGreenColorAsHex, TextPressedColor = "ffffff"},
            new UserControls_MultiButtonControl.ButtonElement { Name="1",  Description = Resources.Resource.MINIMUM, BGPressedColor=GlobalParameters.DefaultGreenColorAsHex, TextPressedColor = "ffffff"},
            new UserControls_MultiButtonControl.ButtonElement { Name="2",  Description = Resources.Resource.MAXIMUM, BGPressedColor=GlobalParameters.DefaultGreenColorAsHex, TextPressedColor = "ffffff"}

        };

        if (!IsPostBack)
        {
            // The button names 0 to 3 are the numeric DisplayData values as text; SaveClicked
            // parses the selected name back to an int.
            MultiButtonDisplayValue.SetSelected = _meteo.DisplayData.ToString();
        }

        // Version 10 or above hides display, filter and upgrade rows. Below it, the upgrade row
        // appears only for device types starting with one of the listed prefixes, compared
        // case-insensitively.
        if (_meteo.HistoryVersion >= 10)
        {
            // hide new setting options when new storage engine is used
            ConfigRowDisplayData.Visible = false;
            ConfigRowDataFilter.Visible = false;
            ConfigRowUpgradeToHistoryV10.Visible = false;
        }
        else
        {
            var deviceType = _meteo.Type;
            if (deviceType.StartsWith("Cloud.Meteo", StringComparison.InvariantCultureIgnoreCase)
                || deviceType.StartsWith("EIB.Meteo.", StringComparison.InvariantCultureIgnoreCase)
                || deviceType.StartsWith("Elsner.RS485.P03.Main", StringComparison.InvariantCultureIgnoreCase)
                || deviceType.StartsWith("EnOcean.Meteo.", StringComparison.InvariantCultureIgnoreCase)
                || deviceType.StartsWith("EnOcean.Temp.A.Ralvito.RTF10x", StringComparison.InvariantCultureIgnoreCase)
                || deviceType.StartsWith("HTTPREST.METEO.", StringComparison.InvariantCultureIgnoreCase)
                || deviceType.StartsWith("Fieldbus.Meteo.Std.A", StringComparison.InvariantCultureIgnoreCase)
                || deviceType.StartsWith("OblerioZeroConfig.Meteo", StringComparison.InvariantCultureIgnoreCase)
                || deviceType.StartsWith("OblerioZeroConfig.Brightness", StringComparison.InvariantCultureIgnoreCase))
            {
                ConfigRowUpgradeToHistoryV10.Visible = true;
            }
            else
            {
                ConfigRowUpgradeToHistoryV10.Visible = false;
            }
        }

        // Below version 10 the display row also needs multiple data; at version 10 or above it is
        // already hidden.
        if ((_meteo.HistoryVersion < 10) && !_meteo.HasMultipleData())
        {
            // do not show data display option for devices that do not have multiple data
            ConfigRowDisplayData.Visible = false;
        }

        MultiButton.AllowMultipleSelection = false;
        MultiButton.SymbolColor = "FFFFFF";
        MultiButton.SymbolOffsetY = 7;
        MultiButton.Color = "4F5D65";
        MultiButton.Margin = 3;
        MultiButton.Size = 50;
        MultiButton.Width = 100;
        MultiButton.OffsetY = 10;
        MultiButton.OffsetX = 26;
        MultiButton.FontSize = "14";
        MultiButton.UseInitialMargin = true;

        MultiButton.Buttons = new List<UserControls_MultiButtonControl.ButtonElement>
                                {
                                    new UserControls_MultiButtonControl.ButtonElement
                                        {
                                            // Names 0 to 3 are FilterData values, ordered from all
                                            // data points to few.
                                            Name = "0",
                                            Description = Resources.Resource.CONFIG_DATA_POINTS_ALL,
                                            BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                                            TextPressedColor = "ffffff"
                                        },
                                    new UserControls_MultiButtonControl.ButtonElement
                                        {
                                            Name = "1",
                                            Description = Resources.Resource.CONFIG_DATA_POINTS_MANY,
                                            BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                                            TextPressedColor = "ffffff"
                                        },
                                    new UserControls_MultiButtonControl.ButtonElement
                                        {
                                            Name = "2",
                                            Description = Resources.Resource.Normal,
                                            BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                                            TextPressedColor = "ffffff"
                                        },
                                    new UserControls_MultiButtonControl.ButtonElement
                                        {
                                            Name = "3",
                                            Description = Resources.Resource.CONFIG_DATA_POINTS_FEW,
                                            BGPressedColor = GlobalParameters.DefaultGreenColorAsHex,
                                            TextPressedColor = "ffffff"
                                        }
                                };

        if (!IsPostBack)
        {
            // Same first-load-only rule as the display selector.
            MultiButton.SetSelected = _meteo.FilterData.ToString();
        }

        ConfigTabShare.Node = _meteo;
    }

    /// <summary>
    /// Builds one 100 px header cell; the CSS class presumably floats it beside the others.
    /// </summary>
    private static Panel AddHeaderPanel(string headerText)
    {
        var panel = new Panel
        {
            Width = Unit.Pixel(100),
            CssClass = "valueDescContainer"
        };

        var label = new Label();
        label.Text = headerText;
        panel.Controls.Add(label);
        return panel;
    }

    /// <summary>
    /// Builds one 100 px value cell whose tooltip repeats its text, so clipped values can still be
    /// read.
    /// </summary>
    private static Panel AddValuePanel(string valueText, string tooltip)
    {
        var panel = new Panel
        {
            Width = Unit.Pixel(100),
            CssClass = "valueLabelContainer"
        };

        var label = new Label();
        label.Text = valueText;
        label.ToolTip = tooltip;
        panel.Controls.Add(label);
        return panel;
    }

    /// <summary>
    /// Rebuilds the measurement table in the placeholder. It does nothing when the sensor has no
    /// value data, and shows a message when the data holds no entries.
    /// </summary>
    private void LoadMeteoValues()
    {
        if (!_meteo.ValueDataExists())
        {
            return;
        }

        // clear existing stuff
        PlaceHolderShowMeteoData.Controls.Clear();

        // Sorts entries by timestamp, then by suffix rank: Min is 1, Avg is 2, anything else is 3.
        // Entries with the same timestamp therefore come out in the Min, Avg, Max order of the
        // header columns.
        var data = _meteo.ValueData().Values.OrderBy(o => _meteo.ValueData().GetEntryDateTime(o.Key)).ThenBy(o => (0 + (o.Key.EndsWith("Min") ? 1 : o.Key.EndsWith("Avg") ? 2 : 3))).ToList();
        var currentValueDescriptions = new List<string>();

        if (!data.Any())
        {
            var messagePanel = new Panel
            {
                Width = Unit.Pixel(300),
            };

            messagePanel.Attributes["style"] = "float:left;";

            var messageLable = new Label
            {
                Text = Resources.Resource.CONFIG_METEO_TRIGGER_NO_MESSURMENT_DATA
            };

            messagePanel.Controls.Add(messageLable);

            PlaceHolderShowMeteoData.Controls.Add(messagePanel);
            return;
        }

        // A 100 px spacer sits above the label column so the Min, Avg and Max headers line up over
        // the value columns.
        var emptyRow = new Panel
        {
            Width = Unit.Pixel(100),
        };
        emptyRow.Attributes["style"] = "float:left;width:100px;height:10px;";
        PlaceHolderShowMeteoData.Controls.Add(emptyRow);

        // add headers
        PlaceHolderShowMeteoData.Controls.Add(AddHeaderPanel("Min"));
        PlaceHolderShowMeteoData.Controls.Add(AddHeaderPanel("Avg"));
        PlaceHolderShowMeteoData.Controls.Add(AddHeaderPanel("Max"));
        emptyRow = new Panel
        {
            Width = Unit.Pixel(0),
        };
        emptyRow.Attributes["style"] = "clear:both;";
        PlaceHolderShowMeteoData.Controls.Add(emptyRow);

        // add values and descriptions
        foreach (var pair in data)
        {
            // Stripping the suffixes groups related keys. For example, "TempMin", "TempAvg" and
            // "TempMax" all give "Temp", so they share one row label.
            var descrKey = pair.Key.Replace("Min", "").Replace("Max", "").Replace("Avr", "").Replace("Avg", "");

            // A key seen for the first time starts a new row: a clear:both break, then its label
            // cell. Later values with the same key are appended to that row.
            if (!currentValueDescriptions.Contains(descrKey))
            {
                emptyRow = new Panel
                {
                    Width = Unit.Pixel(0),
                };
                emptyRow.Attributes["style"] = "clear:both;";
                PlaceHolderShowMeteoData.Controls.Add(emptyRow);

                PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(descrKey, descrKey));
                currentValueDescriptions.Add(descrKey);
            }

            // Each cell shows the raw value followed by the sensor unit, such as "21.5 °C".
            var value = pair.Value + " " + _meteo.Unit;
            PlaceHolderShowMeteoData.Controls.Add(AddValuePanel(value, value));
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Each client handler shows a confirmation with a URL-encoded message. The trailing return
        // false cancels the button's immediate postback.
        ButtonEditValueType.OnClientClick = string.Format("altavioConfirm(this, '{0}'); return false;", Visi2Helper.UrlEncode(Resources.Resource.CONFIG_METEO_MSG_CHANGE_CONFIRM));
        ButtonDeleteRecordings.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_ALL_RECORDINGS) + "'); return false;";
        ButtonUpdateHistoryVersion.OnClientClick = string.Format("altavioConfirm(this, '{0}'); return false;", Visi2Helper.UrlEncode(Resources.Resource.CONFIG_METEO_DATA_STORAGE_FORMAT_MSG_CHANGE_CONFIRM));
    }

    /// <summary>
    /// The shared tabs save first, then this page's fields. Each optional field is written only if
    /// its row was visible in Page_Init, that is, only if the sensor already had that key.
    /// </summary>
    void SaveClicked(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabShare.Save();
        
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();
        
        _meteo.ValueDescription = TextBoxValueDescription.Text;
        _meteo.Unit = TextBoxUnit.Text;

        // Compared before assigning, so the icon width is recomputed only on a real change.
        var valueFormatHasChanged = !_meteo.ValueFormat.Equals(ListBoxValueFormat.SelectedValue);
        _meteo.ValueFormat = ListBoxValueFormat.SelectedValue;
        if (valueFormatHasChanged)
        {
            UpdateSmartIconWidth(ListBoxValueFormat.SelectedValue);
        }

        // The list is visible only after ButtonEditValueTypeClicked; otherwise the stored type
        // stays as it is.
        if (ListBoxValueType.Visible)
        {
            _meteo.ValueType = ListBoxValueType.SelectedValue;
        }

        _meteo.MinValue = FloatMinValue.FloatValue;
        _meteo.MaxValue = FloatMaxValue.FloatValue;
        _meteo.UseAutoMinMax = boolSetAutoMinMax.BoolValue;

        _meteo.DiagramInterval = FloatDiagrInterval.FloatValue;

        _meteo.AdjustRule = PrgAdjustRule.Program;

        if (ConfigRowCorrectionFactor.Visible)
        {
            _meteo.ValueFactor = FloatCorrectionFactor.FloatValue;
        }

        if (ConfigRowCorrectionOffset.Visible)
        {
            _meteo.ValueOffset = FloatCorrectionOffset.FloatValue;
        }

        if (ConfigRowEISDataType.Visible)
        {
            _meteo.EISDataType = ListBoxEISDataType.SelectedValue;
        }

        if (ConfigRowReceptionTimeout.Visible)
        {
            _meteo.ReceptionTimeoutTimeInSec = IntegerReceptionTimeoutTimeInSec.IntValue;
            _meteo.IsReceptionTimeoutHidden = !BoolReceptionTimeoutVisible.BoolValue;
        }

        meteoTriggers.Save();

        var filter = 1;
        // If the selection does not parse, for example when nothing is selected, FilterData keeps
        // its stored value; the initial 1 is never written.
        if (int.TryParse(MultiButton.GetSelected, out filter))
        {
            _meteo.FilterData = filter;
        }

        var display = 1;
        if (int.TryParse(MultiButtonDisplayValue.GetSelected, out display))
        {
            _meteo.DisplayData = display;
        }
    }

    /// <summary>
    /// Sets the icon width from the length of the format: 30 px plus 10 px per character left after
    /// removing dots and commas. An empty format counts as "0.0", which leaves "00", so the width
    /// is 30 + 2 * 10 = 50. "0.000" leaves four characters, so the width is 70.
    /// </summary>
    private void UpdateSmartIconWidth(string valueFormat)
    {
        if (string.IsNullOrEmpty(valueFormat))
        {
            valueFormat = "0.0";
        }

        var decimalCount = valueFormat.Replace(".", string.Empty).Replace(",", string.Empty).Length;
        var width = 30 + (decimalCount * 10);

        _hba.WriteText("Width", width.ToString());
    }

    /// <summary>
    /// Swaps the read-only type text box for the editable list, which makes SaveClicked write
    /// ValueType.
    /// </summary>
    protected void ButtonEditValueTypeClicked(object sender, EventArgs e)
    {
        ListBoxValueType.Visible = true;
        TextBoxValueType.Visible = false;
        ButtonEditValueType.Visible = false;
    }

    /// <summary>
    /// Counts the files directly inside the Values, History and Graphics folders, with 0 for a
    /// missing folder. A count above 10 is followed by one space, any other count by three: 5 gives
    /// "5   ", 12 gives "12 ".
    /// </summary>
    private void UpdateRecordingsInfos()
    {
        int valuesCount = 0;
        int historyCount = 0;
        int graphicsCount = 0;
        if (Directory.Exists(Path.Combine(_hba.HauseBasePath, "Values")))
        {
            valuesCount = Directory.GetFiles(Path.Combine(_hba.HauseBasePath, "Values")).Length;
        }

        if (Directory.Exists(Path.Combine(_hba.HauseBasePath, "History")))
        {
            historyCount = Directory.GetFiles(Path.Combine(_hba.HauseBasePath, "History")).Length;
        }

        if (Directory.Exists(Path.Combine(_hba.HauseBasePath, "Graphics")))
        {
            graphicsCount = Directory.GetFiles(Path.Combine(_hba.HauseBasePath, "Graphics")).Length;
        }
        
        LabelRecordingsInfo.Text = valuesCount + (valuesCount > 10 ? " " : "   ") + Resources.Resource.CONFIG_CURRENT_VALUES + "<br/>";
        LabelRecordingsInfo.Text += historyCount + (historyCount > 10 ? " " : "   ") + Resources.Resource.CONFIG_AVERAGE_VALUES + "<br/>";
        LabelRecordingsInfo.Text += graphicsCount + (graphicsCount > 10 ? " " : "   ") + Resources.Resource.CONFIG_GRAFIC_OBJECTS + "<br/>";
    }

    /// <summary>
    /// Deletes and recreates each recording folder, so the folders exist but are empty afterwards.
    /// It then refreshes the counts and shows a success alert. Any exception stops the remaining
    /// steps and shows an alert with the error text appended.
    /// </summary>
    protected void ButtonDeleteRecordingsClicked(object sender, EventArgs e)
    {
         try
         {
             HouseBaseData.IOAccess.DirectoryDelete(Path.Combine(_hba.HauseBasePath, "Values"), true);
             HouseBaseData.IOAccess.DirectoryCreate(Path.Combine(_hba.HauseBasePath, "Values"));
             HouseBaseData.IOAccess.DirectoryDelete(Path.Combine(_hba.HauseBasePath, "Graphics"), true);
             HouseBaseData.IOAccess.DirectoryCreate(Path.Combine(_hba.HauseBasePath, "Graphics"));
             HouseBaseData.IOAccess.DirectoryDelete(Path.Combine(_hba.HauseBasePath, "History"), true);
             HouseBaseData.IOAccess.DirectoryCreate(Path.Combine(_hba.HauseBasePath, "History"));
             UpdateRecordingsInfos();
             var msg = Resources.Resource.CONFIG_METEO_MSG_DELETE_ALL_RECORDINGS;
             ScriptManager.RegisterStartupScript(Page, GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(msg) + "');", true);
         }
         catch (Exception ex)
         {
             var msg = Resources.Resource.CONFIG_METEO_MSG_DELETE_ALL_RECORDINGS_ERROR + ex;
             ScriptManager.RegisterStartupScript(Page, GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(msg) + "');", true);
         }
    }

    /// <summary>
    /// Rewrites the current URL with the chosen tab and an empty GoToTrigger value, then redirects
    /// to it.
    /// </summary>
    private void SwitchToTab(int tabIndex)
    {
        var url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", tabIndex.ToString());
        url = Visi2Helper.ReplaceQueryStringValue(url, "GoToTrigger", "");
        Response.Redirect(url);
    }


    /// <summary>
    /// Sets the sensor to history version 10, then redirects. The target is the BackAds query value
    /// when IsLocalUrl accepts it, otherwise the map page under the application root.
    /// </summary>
    protected void ButtonUpdateHistoryVersion_OnClick(object sender, EventArgs e)
    {
        _meteo.HistoryVersion = 10;

        var backAds = Request.QueryString["BackAds"];

        if (string.IsNullOrEmpty(backAds) || !IsLocalUrl(backAds))
        {
            backAds = Page.ResolveUrl("~") + "Panels/Computer/Map/ShowMap.aspx";
        }
        Response.Redirect(backAds);
    }

    /// <summary>
    /// Accepts a redirect target only if it stays on this site. Control characters are rejected.
    /// After trimming, protocol-relative and backslash-led forms are rejected. An absolute URL must
    /// use http or https and match the request host, ignoring case.
    /// </summary>
    private bool IsLocalUrl(string url)
    {
        if (url.Any(char.IsControl))
        {
            return false;
        }

        var trimmed = url.Trim();
        if (trimmed.StartsWith("//") || trimmed.StartsWith("/\\") || trimmed.StartsWith("\\"))
        {
            return false;
        }

        Uri absolute;
        if (Uri.TryCreate(trimmed, UriKind.Absolute, out absolute))
        {
            return (absolute.Scheme == Uri.UriSchemeHttp || absolute.Scheme == Uri.UriSchemeHttps)
                   && string.Equals(absolute.Host, Request.Url.Host, StringComparison.OrdinalIgnoreCase);
        }

        // For a relative URL this reads as: no colon, or a '/', '?' or '#' that comes before the
        // first colon. "Panels/a.aspx?t=1:2" passes because '/' comes first. "mailto:x" fails,
        // since no such character exists.
        return trimmed.IndexOf(':') < 0 || trimmed.IndexOf(':') > trimmed.IndexOfAny(new[] { '/', '?', '#' }) && trimmed.IndexOfAny(new[] { '/', '?', '#' }) >= 0;
    }
}
