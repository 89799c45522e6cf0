/*
 * Backs a page that, on its first load, copies the Map request parameter into a hidden field and
 * makes the back button return to the insert-new-elements page, carrying Map, PosX and PosY over
 * as URL-encoded query parameters. Gateway interfaces of the TalriLin type are read from the house
 * base root on demand and kept for the life of the page instance.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using WebSocketSharp;
using HouseBaseData;
using HouseBaseData.Interface;

public class Panels_Computer_Assistants_InsertElement_TalriLinPage : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    protected HiddenField HiddenFieldMap;
    protected UserControls_BootstrapButton ButtonBack;

    #region properties

    protected new System.Web.Profile.DefaultProfile Profile => (System.Web.Profile.DefaultProfile) Context.Profile;

    protected new ASP.global_asax ApplicationInstance => (ASP.global_asax) Context.ApplicationInstance;

    private List<HBZalsazoGatewayInterface> _TalriLinInterfaces;
    /// <summary>
    /// Loads on first access and caches the list; because a failed lookup returns null, each later
    /// access after a failure runs the lookup again.
    /// </summary>
    private List<HBZalsazoGatewayInterface> TalriLinInterfaces {
        get {
            if (_TalriLinInterfaces == null)
                _TalriLinInterfaces = GetTalriLinInterfaces();
            return _TalriLinInterfaces;
        }
    }

    #endregion
    
    protected void Page_Load(object sender, EventArgs e) {
        if (!IsPostBack) {
            HiddenFieldMap.Value = Request.Params["Map"];
            var parameters = new List<string>();
            // Only non-empty parameters are added, so a request without any of them gives the bare
            // page URL.
            if (!Request.Params["Map"].IsNullOrEmpty())
                parameters.Add($"Map={HttpUtility.UrlEncode(Request.Params["Map"])}");
            if (!Request.Params["PosX"].IsNullOrEmpty())
                parameters.Add($"PosX={HttpUtility.UrlEncode(Request.Params["PosX"])}");
            if (!Request.Params["PosY"].IsNullOrEmpty())
                parameters.Add($"PosY={HttpUtility.UrlEncode(Request.Params["PosY"])}");

            var strParamCombined = String.Empty;
            // Example: Map=A and PosX=5 give "?Map=A&PosX=5"; with no parameters the string stays
            // empty and no "?" is added.
            if (parameters.Count > 0)
                strParamCombined = string.Join("&", parameters);
            if (!string.IsNullOrEmpty(strParamCombined))
                strParamCombined = "?" + strParamCombined;

            // window.location.replace overwrites the current history entry, so the browser's Back
            // button does not come back to this page.
            ButtonBack.ClientClick = $"window.location.replace('{Page.ResolveUrl("~/panels/Computer/Assistants/InsertElement/InsertNewElements.aspx")}{strParamCombined}');";
        }
    }

    private List<HBZalsazoGatewayInterface> GetTalriLinInterfaces() {
        var intfList = new List<HBZalsazoGatewayInterface>();
        try {
            var ibcgwIntfList = HBZalsazoGatewayInterface.FindByType(new HBRoot(GlobalParameters.HouseBaseRoot).HouseBasePath, "altavio.talriLin");
            foreach (var item in ibcgwIntfList) {
                intfList.Add(item);
            }
        }
        catch {
            // Any exception during the lookup drops partial results and yields null rather than an
            // empty list, which callers must handle.
            return null;
        }
        return intfList;
    }

}
