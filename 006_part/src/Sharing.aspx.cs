/*
 * Code-behind for a sharing page. Page_Init tells the share control which APIs to list. The
 * static, session-enabled web method takes a JSON payload and resolves the named element by a
 * short type code. It then hands that element, the API name and the flag to HBSharing to add or
 * update its sharing entry.
 */
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Web.Services;

public partial class PanelsComputerAssistantsSubscriptionSharing : Visi2PageBase
{
    public new MasterPages_Bootstrap Master
    {
        get { return ((MasterPages_Bootstrap)(base.Master)); }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // Set in Page_Init so the control already has its API list when it loads; here the list
        // holds only "Alexa", paired with true.
        ShareApiControl.Apis = new List<KeyValuePair<string, bool>>() {
            new KeyValuePair<string, bool>("Alexa", true),
        };
    }

    /// <summary>
    /// Adds or updates the sharing state of a single element for an api
    /// </summary>
    [WebMethod(EnableSession = true)]
    static public bool UpdateSharingEntry(object data)
    {
        // Every key must be present, because a missing one yields a null token and ToString then
        // throws. bool.Parse also throws unless value reads "true" or "false", in any letter case.
        JToken root = JObject.Parse(data.ToString());
        JToken api = root["api"];
        JToken type = root["type"];
        JToken name = root["name"];
        JToken value = root["value"];

        string strApi = api.ToString();
        string strType = type.ToString();
        string strName = name.ToString();
        bool boolValue = bool.Parse(value.ToString());

        HouseBaseData.Controls.Sharing.HBSharing hbsharing = new HouseBaseData.Controls.Sharing.HBSharing(null);
        HouseBaseData.HBNode hbnode;
        // Codes are matched after lowercasing, so "SC" and "sc" both select HBScene. An
        // unrecognised code returns false before any sharing change is made.
        switch (strType.ToLower())
        {
            case "d":
                hbnode = HouseBaseData.Actors.HBDimmer.FindByName(strName);
                break;
            case "r":
                hbnode = HouseBaseData.Actors.HBRelais.FindByName(strName);
                break;
            case "s":
                hbnode = HouseBaseData.Actors.HBShutter.FindByName(strName);
                break;
            case "sc":
                hbnode = HouseBaseData.Controls.HBScene.FindByName(strName);
                break;
            case "dir":
                hbnode = HouseBaseData.Actors.HBDirector.FindByName(strName);
                break;
            case "me":
                hbnode = HouseBaseData.Sensors.HBMeteo.FindByEntryName(strName);
                break;
            default: return false;
        }

        hbsharing.AddOrUpdateElement(strApi, hbnode, boolValue);

        // True only means the type code was recognised; the lookup result is not checked here.
        return true;
    }

}
