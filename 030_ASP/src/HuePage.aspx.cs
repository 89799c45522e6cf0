/*
 * Finds Philips Hue gateways waiting in the house base's ready-to-assign queues and picks which
 * panels the page shows. Page_Load reads the list through the lazy Gateways property. If the list
 * is empty or could not be read, the page checks for "altavio.babylon" gateways and stops there.
 * Otherwise the first gateway that can be paired gets the pairing panel, and every other gateway
 * is drawn as a FoundGateway control by RefreshGatewaysList. TheGateway carries that chosen
 * gateway from Page_Load to RefreshGatewaysList, so it must be set before the list is built.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Web.UI;
using System.Web.UI.WebControls;

using HouseBaseData;
using HouseBaseData.Controls.ReadyToAssign;
using HouseBaseData.Interface;

public partial class Panels_Computer_Assistants_InsertElement_HuePage : Visi2PageBase
{
    #region Properties

    private List<HBReadyToAssignGateway> _gateways;
    private List<HBReadyToAssignGateway> Gateways
    {
        get
        {
            // A failed read leaves the field null, so every later access reads the queues again
            // instead of reusing a cached result.
            if (_gateways == null)
            {
                _gateways = GetGateways();
            }

            return _gateways;
        }
    }
    /// <summary>
    /// Null when no gateway is ready to pair; RefreshGatewaysList leaves this gateway out of the
    /// list.
    /// </summary>
    private HBReadyToAssignGateway TheGateway { get; set; }

    #endregion Properties

    #region Events

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            // Keeps the raw Map value on the page; the back links below use an escaped copy.
            HiddenFieldMap.Value = Request.Params["Map"];

            // Forwards only the non-empty parameters, each escaped; e.g. Map "a b" and PosX "3"
            // give "?Map=a%20b&PosX=3".
            var pars = new List<String>();
            if (String.IsNullOrEmpty(Request.Params["Map"]) == false)
                pars.Add(String.Format("Map={0}", Uri.EscapeDataString(Request.Params["Map"])));
            if (String.IsNullOrEmpty(Request.Params["PosX"]) == false)
                pars.Add(String.Format("PosX={0}", Uri.EscapeDataString(Request.Params["PosX"])));
            if (String.IsNullOrEmpty(Request.Params["PosY"]) == false)
                pars.Add(String.Format("PosY={0}", Uri.EscapeDataString(Request.Params["PosY"])));

            var ExtraPars = string.Empty;
            if (pars.Count > 0)
            {
                ExtraPars = string.Join("&", pars);
            }
            // With none of the three parameters present, the URL gets no "?" at all.
            if (!string.IsNullOrEmpty(ExtraPars))
            {
                ExtraPars = "?" + ExtraPars;
            }

            // location.replace keeps this page out of the browser history, so going back skips it.
            // Both buttons lead to the same page with the same parameters.
            ButtonBack.ClientClick = string.Format("window.location.replace('{0}{1}');",
                                                    Page.ResolveUrl("~/panels/Computer/Assistants/InsertElement/InsertNewElements.aspx"),
                                                    ExtraPars);
            BtnInsertDevice.Attributes["onclick"] = string.Format("window.location.replace('{0}{1}');",
                                                    Page.ResolveUrl("~/panels/Computer/Assistants/InsertElement/InsertNewElements.aspx"),
                                                    ExtraPars);
        }

        // This runs on every request, postbacks included. A failed read gives null and is treated
        // like an empty list. Either way the page returns before the list is built: it shows the
        // not-found panel if at least one "altavio.babylon" gateway exists, and the start panel
        // if none does.
        if (Gateways == null || Gateways.Count == 0)
        {
            // Looks up "altavio.babylon" gateways in the house base only to choose between the two
            // panels below.
            var hbBabylon = HBZalsazoGatewayInterface.FindByType(new HBRoot(GlobalParameters.HouseBaseRoot).HouseBasePath, "altavio.babylon");
            if (hbBabylon.Count > 0)
            {
                PageHueNotFound.Style["display"] = "inline";
            }
            else
            {
                PageHueStart.Style["display"] = "inline";
            }

            return;
        }

        // Gateway holen.
        TheGateway = null;

        if (TheGateway == null)
        {
            foreach (var item in Gateways)
            {
                // The first gateway in list order whose state is ready or failed wins; later
                // candidates go into the normal list.
                if (item.PairStatus == HBReadyToAssignPairStatus.PairingReady || item.PairStatus == HBReadyToAssignPairStatus.PairingFail)
                {
                    TheGateway = item;
                    PageHuePairGateway.Style["display"] = "inline";

                    TxtPageHuePairGateway.InnerHtml = String.Format("Ihre HUE-Bridge<br/>{0}<br/> kann jetzt mit Ihrer Anlage verbunden werden.", item.Address);
                    // Passes interface, address, device type and pair mode to the client-side
                    // pairing script, each in single quotes; return false keeps the button from
                    // posting back.
                    BtnPairGateway.Attributes["onclick"] = string.Format("PairingStates.StartPairing(new Gateway('{0}','{1}','{2}','{3}'));return false;",
                                                                            item.Interface,
                                                                            item.Address,
                                                                            item.DeviceType,
                                                                            item.PairMode.ToString());
                    break;
                }
            }
        }

        if (TheGateway == null)
        {
            // Shown when gateways exist but none is ready to pair.
            PageHueAllOk.Style["display"] = "inline";
        }

        RefreshGatewaysList();
    }

    #endregion Events

    #region Methods

    /// <summary>
    /// Reads each subfolder of Controls/ReadyToAssign as its own queue and keeps only gateways
    /// whose DeviceType equals "PhilipsHue" in any letter case. Any exception returns null and
    /// drops what was already collected.
    /// </summary>
    private List<HBReadyToAssignGateway> GetGateways()
    {
        List<HBReadyToAssignGateway> result = new List<HBReadyToAssignGateway>();
        try
        {
            var HBRoot = new HBRoot(GlobalParameters.HouseBaseRoot);
            var sGatewayListPath = Path.Combine(HBRoot.HouseBasePath, "Controls", "ReadyToAssign");

            var folder = new HBReadyToAssign(sGatewayListPath);

            foreach (var subFolder in folder.SubNodes)
            {
                HBReadyToAssignGatewaysQueue queue = new HBReadyToAssignGatewaysQueue(subFolder.HouseBasePath,
                                                                                            new HBRoot(GlobalParameters.HouseBaseRoot).HouseBasePath,
                                                                                            subFolder.EntryName);

                foreach (var gateway in queue.GetAllGateways())
                {
                    if (String.Compare(gateway.DeviceType, "PhilipsHue", StringComparison.InvariantCultureIgnoreCase) == 0)
                    {
                        result.Add(gateway);
                    }
                }
            }
        }
        catch
        {
            return null;
        }

        return result;
    }

    private void RefreshGatewaysList()
    {
        // Clearing first means a second call does not add duplicate controls.
        PlaceHolderBabylons.Controls.Clear();

        foreach (var gateway in Gateways)
        {
            // Das gefundene Gateway ist beim Imagebuttonanzeigen bereits gesondert behandelt und muss hier nicht noch einmal auftauchen.
            if ((TheGateway == null || TheGateway.Equals(gateway) == false))
            {
                // Loads a new instance of the user control for each gateway listed.
                var control = (Panels_Computer_Assistants_InsertElement_FoundGateway)LoadControl("~/Panels/Computer/Assistants/InsertElement/FoundGateway.ascx");

                control.ReadyToAssignGateway = gateway;

                PlaceHolderBabylons.Controls.Add(control);
            }
        }

        // The list panel stays hidden if no control was added, e.g. when the only gateway is
        // TheGateway.
        if (PlaceHolderBabylons.Controls.Count > 0)
        {
            PageHueGatewaysList.Style["display"] = "inline";
        }
    }

    #endregion Methods
}
