/*
 * The page lists the gateway interfaces of type "oblerio.galrator" found under the configured
 * house base root, one loaded user control per interface. On first load it stores the Map query
 * value and points the back button at the map page. On every request it rebuilds the control list
 * from the lazily cached lookup. A failed lookup yields null, which the list builder treats as
 * empty. The list panel is made visible when at least one control was added.
 */
using HouseBaseData;
using HouseBaseData.Interface;
using System;
using System.Collections.Generic;
using System.Web;
using WebSocketSharp;

public partial class Panels_Computer_Assistants_InsertElement_OblerioPage : Visi2PageBase
{
    private List<HBZalsazoGatewayInterface> _oblerioInterfaces = null;

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            HiddenFieldMap.Value = Request.Params["Map"];
            // A missing or empty Map value adds no query string; for example, Map=3 gives
            // "?Map=3".
            string map = HiddenFieldMap.Value.IsNullOrEmpty() ? String.Empty : $"?Map={HiddenFieldMap.Value}";
            // The whole URL is JavaScript-string-encoded because it sits inside a single-quoted
            // script literal.
            ButtonBack.ClientClick = $"window.location.replace('{HttpUtility.JavaScriptStringEncode(Page.ResolveUrl("~/panels/Computer/map/ShowMap.aspx") + map)}');";
        }

        // This runs on postbacks too, because dynamically loaded controls are not kept between
        // requests and must be recreated.
        RefreshInterfaceList();
    }

    private List<HBZalsazoGatewayInterface> OblerioInterfaces
    {
        get
        {
            // A null result from a failed lookup is not cached, so the next access tries the
            // lookup again.
            if (_oblerioInterfaces == null)
                _oblerioInterfaces = GetOblerioInterfaces();

            return _oblerioInterfaces;
        }
    }

    private List<HBZalsazoGatewayInterface> GetOblerioInterfaces()
    {
        List<HBZalsazoGatewayInterface> oblerioInterfaces = new List<HBZalsazoGatewayInterface>();

        try
        {
            // alle Oblerio Controllers finden
            foreach (HBZalsazoGatewayInterface oblerioInterface in HBZalsazoGatewayInterface.FindByType(new HBRoot(GlobalParameters.HouseBaseRoot).HouseBasePath, "oblerio.galrator"))
            {
                oblerioInterfaces.Add(oblerioInterface);
            }
        }
        catch
        {
            // Any exception discards the partial results instead of returning an incomplete list.
            return null;
        }

        return oblerioInterfaces;
    }

    private void RefreshInterfaceList()
    {
        PlaceHolderOblerioControllers.Controls.Clear();

        foreach (HBZalsazoGatewayInterface intf in OblerioInterfaces ?? new List<HBZalsazoGatewayInterface>())
        {
            Panels_Computer_Assistants_InsertElement_FoundInterface interfaceItem = (Panels_Computer_Assistants_InsertElement_FoundInterface)LoadControl(@"~/Panels/Computer/Assistants/InsertElement/FoundInterface.ascx");
            interfaceItem.HbInterface = intf;
            PlaceHolderOblerioControllers.Controls.Add(interfaceItem);
        }

        if (PlaceHolderOblerioControllers.Controls.Count > 0)
        {
            PageOblerioInterfaceList.Style["display"] = "inline";
        }
    }
}
