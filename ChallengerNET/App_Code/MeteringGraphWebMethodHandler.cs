using System.IO;
using System.Web;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

/// <summary>
/// Serves the web method the meter graph's script asks of its control,
/// ~/Panels/Computer/Assistants/Metering/MeteringGraph.ascx/GetDataForDuration, which ASP.NET never
/// serves on an .ascx (mapped in Site/Panels/Computer/Assistants/Metering/web.config): answers as a page
/// method does, {"d": result}, from the JSON body of the method's parameter.
/// </summary>
public class MeteringGraphWebMethodHandler : IHttpHandler
{
    public bool IsReusable
    {
        get { return true; }
    }

    public void ProcessRequest(HttpContext context)
    {
        if (context.Request.HttpMethod != "POST" || !context.Request.PathInfo.Trim('/').Equals("GetDataForDuration"))
        {
            throw new HttpException(404, "Not found");
        }
        JObject body = JObject.Parse(new StreamReader(context.Request.InputStream).ReadToEnd());
        context.Response.ContentType = "application/json";
        context.Response.Write(JsonConvert.SerializeObject(new { d = Panels_Computer_Assistants_Metering_MeteringGraph.GetDataForDuration(body["meteoData"]) }));
    }
}
