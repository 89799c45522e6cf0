/*
 * Serves a page method that takes a JSON request naming a meteo entry, date, span, offset and
 * aggregate. It returns the same object as JSON, with the unit and a time series filled in. The
 * public method only converts JSON in and out, while the private overload looks up the meteo,
 * checks it and fills the reply. Failures are reported in the error field of the returned object.
 */
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using HouseBaseData.Sensors;
using HouseBaseData.Sensors.Meteo;
using Newtonsoft.Json;
using System.Web.Services;

public partial class Panels_Computer_Assistants_Energy_AjaxEnergy : Visi2PageBase
{
    [WebMethod(EnableSession = true)]
    public static string GetMeteoData(string data)
    {
        GetMeteoDataDto getDataDto = new GetMeteoDataDto();
        try
        {
            getDataDto = JsonConvert.DeserializeObject<GetMeteoDataDto>(data);
        }
        catch
        {
            // The empty object still goes through the lookup below, so a later check may overwrite
            // this message.
            getDataDto.Error = "Error serializing Json";
        }
        return JsonConvert.SerializeObject(GetMeteoData(getDataDto));
    }

    private static GetMeteoDataDto GetMeteoData(GetMeteoDataDto getDataDto)
    {
        HBMeteo meteo = HBMeteo.FindByEntryName(getDataDto.MeteoEntryName);
        if (meteo == null)
        {
            getDataDto.Error = "Invalid EntryName for Meteo";
            return getDataDto;
        }

        // Histories older than version 10 are refused, while the config page lists only sensors
        // whose history version is exactly 10.
        if (meteo.HistoryVersion < 10)
        {
            getDataDto.Error = "Invalid HistoryVersion for Meteo";
            return getDataDto;
        }

        // Set before the history check so that a "No History for Meteo" reply still carries the
        // unit.
        getDataDto.Unit = meteo.Unit;

        var historyData = meteo.HistoryDataAvro;
        if (!historyData.Exists())
        {
            getDataDto.Error = "No History for Meteo";
            return getDataDto;
        }

        HBMeteoHistoryAvro.DataTimeSpan timeSpan;
        // A missing or unknown span name falls back to Year; TryParse matches names
        // case-sensitively here.
        if (!System.Enum.TryParse(getDataDto.TimeSpan, out timeSpan))
        {
            timeSpan = HBMeteoHistoryAvro.DataTimeSpan.Year;
        }

        int offset;
        // A missing or non-integer offset becomes 0, while "-2" parses to -2.
        if (!int.TryParse(getDataDto.Offset, out offset))
        {
            offset = 0;
        }
        getDataDto.TimeSeries = historyData.GetTimeSeriesJson(getDataDto.Date, getDataDto.Aggregate, timeSpan, offset);
        return getDataDto;
    }
}

public class GetMeteoDataDto
{
    [JsonProperty("meteoEntryName")]
    public string MeteoEntryName
    {
        get;
        set;
    }

    [JsonProperty("date")]
    public System.DateTime Date
    {
        get;
        set;
    }

    [JsonProperty("timeSpan")]
    public string TimeSpan
    {
        get;
        set;
    }

    [JsonProperty("offset")]
    public string Offset
    {
        get;
        set;
    }

    [JsonProperty("aggregate")]
    public string Aggregate
    {
        get;
        set;
    }

    [JsonProperty("timeSeries")]
    public string TimeSeries
    {
        get;
        set;
    }

    [JsonProperty("unit")]
    public string Unit
    {
        get;
        set;
    }

    [JsonProperty("error")]
    public string Error
    {
        get;
        set;
    }
}
