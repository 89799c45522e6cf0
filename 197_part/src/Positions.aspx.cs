/*
 * Shows a sensor node's position on a map. Page_Load resolves the node from the "path" query value
 * and refuses nodes outside the house base root or nodes that do not exist. It then registers a
 * startup script that hands the current latitude, longitude and encoded relative path to
 * initParams. The client can pass that path back to the two static web methods: LoadHistoryData
 * returns past positions, and GetCurrentPosition returns the current one. ButtonBack redirects to
 * the BackAds address only when it is local.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.IO;
using System.Web.UI.HtmlControls;
using System.Data.SqlClient;
using HouseBaseData;
using HouseBaseData.Sensors;
using Console = System.Console;

using System.Collections.Generic; //--- LIST ---

public partial class Panels_Computer_Assistants_Positioning_Positions : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Set only when the query has a non-empty "path". Otherwise it stays null and Page_Load
    /// throws.
    /// </summary>
    private HBSensor _hbSensor;


    protected global::System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return (global::System.Web.Profile.DefaultProfile)Context.Profile;
        }
    }

    protected global::ASP.global_asax ApplicationInstance
    {
        get
        {
            return (global::ASP.global_asax)Context.ApplicationInstance;
        }
    }

    private void AddScriptReference(ScriptManager sm, string path)
    {
        ScriptReference script = new ScriptReference(path);
        if (!sm.Scripts.Contains(script))
            sm.Scripts.Add(script);
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!String.IsNullOrEmpty(Request.QueryString["path"]))
        {
            _hbSensor = new HBSensor(Path.Combine(Visi2Helper.HouseBasePath, Visi2Helper.UrlDecode(Request.QueryString["path"])));
            if (!_hbSensor.IsNodeWithinHouseBaseRoot)
                throw new AccessViolationException("Access denied!");
        }
        // The null check covers a missing or empty "path" query value.
        if (_hbSensor == null || !_hbSensor.Exists())
            throw new DirectoryNotFoundException("Node not found");

        HBSensor.PositionData p = _hbSensor.ActPosition;
        // InvariantCulture keeps a dot as the decimal mark. Under a comma culture, 48.1 would
        // become "48,1" and split into two script arguments.
        ScriptManager.RegisterStartupScript(this, GetType(), "setpath", "initParams(" + Convert.ToString(p.Latitude, System.Globalization.CultureInfo.InvariantCulture) + ", " + Convert.ToString(p.Longitude, System.Globalization.CultureInfo.InvariantCulture) +", '" + Visi2Helper.UrlEncode(_hbSensor.HouseBasePathRelative) + "');", true);
    }

    //--- Return data of historical positions for Google.maps ---
    [System.Web.Services.WebMethod]
    public static string LoadHistoryData(string path)
    {
        HBSensor hbSensor = new HBSensor(Path.Combine(GlobalParameters.HouseBaseRoot, Visi2Helper.UrlDecode(path)));
        if (!hbSensor.IsNodeWithinHouseBaseRoot)
            throw new AccessViolationException("Access denied!");

        string data = string.Empty;
        List<HBSensor.PositionData> history;
        
        history = hbSensor.LoadPositionHistory(500, 100, true);

        int m;
        foreach (var position in history)
        {
            // Weight grows with repeats at the same spot and is capped at 100. A counter of 20
            // gives 70, and a counter of 80 gives 100.
            m = Math.Min(50 + position.CounterHistorySamePosition, 100);

            // Each record holds eight ';'-separated fields ending with '|', so the result carries
            // a trailing '|'. An empty history returns an empty string. DateTime, RSSI, SNR and
            // Color use default string conversion rather than InvariantCulture.
            data += position.DateTime + ";"
                  + position.Latitude.ToString(System.Globalization.CultureInfo.InvariantCulture) + ";"
                  + position.Longitude.ToString(System.Globalization.CultureInfo.InvariantCulture) + ";"
                  + position.Altitude.ToString(System.Globalization.CultureInfo.InvariantCulture) + ";"
                  + position.RSSI + ";"
                  + position.SNR + ";"
                  + position.Color + ";"
                  + m + "|";
        }
        return data;
    }

    //--- Return current device position for Google.maps ---
    [System.Web.Services.WebMethod]
    public static string GetCurrentPosition(string path)
    {
        HBSensor hbSensor = new HBSensor(Path.Combine(GlobalParameters.HouseBaseRoot, Visi2Helper.UrlDecode(path)));
        if (!hbSensor.IsNodeWithinHouseBaseRoot)
            throw new AccessViolationException("Access denied!");
        HBSensor.PositionData position;
        position = hbSensor.ActPosition;
        // Returns "latitude;longitude" with invariant decimal marks.
        return position.Latitude.ToString(System.Globalization.CultureInfo.InvariantCulture) + ";" + position.Longitude.ToString(System.Globalization.CultureInfo.InvariantCulture);
    }

    protected void ButtonBack_OnClick(object sender, EventArgs e)
    {
        string ads = Request.QueryString["BackAds"];
        // The pop-ups pass their own full address; an address off this site is ignored.
        if (!Visi2Helper.IsLocalUrl(ads))
            return;
        // Response.Redirect(string) ends the current response after setting the redirect.
        Response.Redirect(ads);
    }
}
