/*
 * Builds the page for placing new elements on a map. On the first load it copies the Map, PosX and
 * PosY request parameters into hidden fields, lists devices waiting in the ready-to-assign queues
 * and, when talriLin gateways exist, adds the talriLin insert control. On every load, postbacks
 * included, it rebuilds the back button and the card controls, handing each card the map and
 * position read from those hidden fields. The hidden fields are the state shared by all these
 * steps, so they must be filled before any control reads them.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Controls.Status;
using HouseBaseData.Controls.ReadyToAssign;
using HouseBaseData.Interface;
using WebSocketSharp;

public partial class Panels_Computer_Assistants_InsertElement_InsertNewElements : Visi2PageBase
{
  protected void Page_Load(object sender, EventArgs e)
  {
    if (!IsPostBack)
    {
      // Request parameters are read only on the first load; the hidden fields carry the values
      // across postbacks, and later loads read them from there.
      InsertNewElementsHiddenMap.Value = Request.Params["Map"];
      InsertNewElementsHiddenPosX.Value = Request.Params["PosX"];
      InsertNewElementsHiddenPosY.Value = Request.Params["PosY"];

      // Both calls come after the hidden fields are set because ShowTalriLinDeviceInsert passes
      // their values to the control it creates.
      RefreshDeviceList();
      ShowTalriLinDeviceInsert();
    }
    // For example, a map value of "Ground floor" gives "?Map=Ground+floor", while an empty or null
    // map gives no query string at all.
    String MapParameter = InsertNewElementsHiddenMap.Value.IsNullOrEmpty() ? String.Empty : String.Format("?Map={0}", HttpUtility.UrlEncode(InsertNewElementsHiddenMap.Value));
    // The URL sits inside single quotes in script, so it is JavaScript-string-encoded;
    // location.replace swaps the current history entry rather than adding one.
    ButtonBack.ClientClick = String.Format("window.location.replace('{0}');", HttpUtility.JavaScriptStringEncode(Page.ResolveUrl("~/panels/Computer/map/ShowMap.aspx") + MapParameter));
    // Returning false keeps the button from posting the page back.
    BtnShowAllDevices.Attributes["onclick"] = "showAllDevices();$(this).fadeOut();return false;";

    // The cards are dynamic controls, so they are added again on each request to exist on
    // postbacks; clearing first keeps the placeholder from holding them twice.
    this.PlaceHolderCards.Controls.Clear();
    // The Cello card receives only the map, while the cards after it also receive PosX and PosY.
    Control c = LoadControl("~/Panels/Computer/Assistants/InsertElement/CelloCard.ascx");
    ((Panels_Computer_Assistants_InsertElement_CelloCard)c).Map = InsertNewElementsHiddenMap.Value;
    PlaceHolderCards.Controls.Add(c);

    c = LoadControl("~/Panels/Computer/Assistants/InsertElement/TalriLinCard.ascx");
    ((Panels_Computer_Assistants_InsertElement_TalriLinCard)c).Map = InsertNewElementsHiddenMap.Value;
    ((Panels_Computer_Assistants_InsertElement_TalriLinCard)c).PosX = InsertNewElementsHiddenPosX.Value;
    ((Panels_Computer_Assistants_InsertElement_TalriLinCard)c).PosY = InsertNewElementsHiddenPosY.Value;
    PlaceHolderCards.Controls.Add(c);

    // The Oblerio card is added only in beta mode. Because of this, the card order differs between
    // beta and non-beta.
    if (Visi2PageBase.IsBeta)
    {
      c = LoadControl("~/Panels/Computer/Assistants/InsertElement/OblerioCard.ascx");
      ((Panels_Computer_Assistants_InsertElement_OblerioCard)c).Map = InsertNewElementsHiddenMap.Value;
      ((Panels_Computer_Assistants_InsertElement_OblerioCard)c).PosX = InsertNewElementsHiddenPosX.Value;
      ((Panels_Computer_Assistants_InsertElement_OblerioCard)c).PosY = InsertNewElementsHiddenPosY.Value;
      PlaceHolderCards.Controls.Add(c);
    }

    c = LoadControl("~/Panels/Computer/Assistants/InsertElement/HueCard.ascx");
    ((Panels_Computer_Assistants_InsertElement_HueCard)c).Map = InsertNewElementsHiddenMap.Value;
    ((Panels_Computer_Assistants_InsertElement_HueCard)c).PosX = InsertNewElementsHiddenPosX.Value;
    ((Panels_Computer_Assistants_InsertElement_HueCard)c).PosY = InsertNewElementsHiddenPosY.Value;
    PlaceHolderCards.Controls.Add(c);

    c = LoadControl("~/Panels/Computer/Assistants/InsertElement/ManualCard.ascx");
    ((Panels_Computer_Assistants_InsertElement_ManualCard)c).Map = InsertNewElementsHiddenMap.Value;
    ((Panels_Computer_Assistants_InsertElement_ManualCard)c).PosX = InsertNewElementsHiddenPosX.Value;
    ((Panels_Computer_Assistants_InsertElement_ManualCard)c).PosY = InsertNewElementsHiddenPosY.Value;
    PlaceHolderCards.Controls.Add(c);

    // A missing session entry yields an empty string instead of an exception.
    string _basDirectoryId = HttpContext.Current.Session["HouseBaseGuid"] != null ? HttpContext.Current.Session["HouseBaseGuid"].ToString() : "";
    String cloudUrl = System.Web.Configuration.WebConfigurationManager.AppSettings["CloudUrl"];
    // A missing, empty or whitespace-only setting falls back to a fixed default.
    if (string.IsNullOrWhiteSpace(cloudUrl))
      cloudUrl = "https://cloud.example/Manage";
    String _baseUrl = Visi2Helper.UrlEncode(cloudUrl) + Visi2Helper.UrlEncode("/OAuth");
    string link = @"https://api.sonos.com/login/v3/oauth?client_id=" + System.Web.Configuration.WebConfigurationManager.AppSettings["SonosKey"] + "&response_type=code&state=sonos;" + _basDirectoryId + @"&scope=playback-control-all&redirect_uri=" + _baseUrl;
  }
  /// <summary>
  /// Treats each subnode of Controls/ReadyToAssign under the house base root as one interface queue
  /// and adds one FoundDevice control per new device it returns. The navigation div is shown only
  /// when at least one control was added. Any exception is caught, which keeps controls already
  /// added and skips the visibility update.
  /// </summary>
  private void RefreshDeviceList()
  {
    try
    {
      HBReadyToAssign ReadyToAssign = new HBReadyToAssign(Path.Combine(new HBRoot(GlobalParameters.HouseBaseRoot).HouseBasePath, "Controls", "ReadyToAssign"));
      // Cleared before filling so repeated calls do not stack controls.
      FoundDevices.Controls.Clear();
      foreach (HBNode DBExchangeInterfaceFolder in ReadyToAssign.SubNodes)
      {
        HBReadyToAssignQueue ReadyToAssignInterface = new HBReadyToAssignQueue(DBExchangeInterfaceFolder.HouseBasePath, new HBRoot(GlobalParameters.HouseBaseRoot).HouseBasePath, DBExchangeInterfaceFolder.EntryName);
        foreach (HBReadyToAssignDevice NewDevice in ReadyToAssignInterface.GetAllNewDevices(false))
        {
          Panels_Computer_Assistants_InsertElement_FoundDevice NewUC = (Panels_Computer_Assistants_InsertElement_FoundDevice)LoadControl("~/Panels/Computer/Assistants/InsertElement/FoundDevice.ascx");
          NewUC.ReadyToAssignDevice = NewDevice;
          FoundDevices.Controls.Add(NewUC);
        }
      }
      // Counts controls from every queue, so one device in any queue is enough to show the
      // navigation.
      DivAlreadyFoundDevicesNavigation.Visible = FoundDevices.Controls.Count > 0;
    }
    catch (Exception)
    {
    }
  }




  /// <summary>
  /// Returns null when the gateway lookup throws, or a list that may be empty when no talriLin
  /// gateway exists.
  /// </summary>
  private List<HBZalsazoGatewayInterface> GetTalriLinInterfaces()
  {
    List<HBZalsazoGatewayInterface> TalriLinInterfaces = new List<HBZalsazoGatewayInterface>();
    try
    {
      // Each interface of type "altavio.talriLin" under the house base root is added in the order
      // FindByType yields it.
      foreach (HBZalsazoGatewayInterface CurrentInterface in HBZalsazoGatewayInterface.FindByType(new HBRoot(HouseBaseData.GlobalParameters.HouseBaseRoot).HouseBasePath, "altavio.talriLin"))
      {
        TalriLinInterfaces.Add(CurrentInterface);
      }
    }
    catch
    {
      // A null result marks a failed lookup as distinct from an empty one, although
      // ShowTalriLinDeviceInsert handles both in the same way.
      return null;
    }
    return TalriLinInterfaces;
  }
  /// <summary>
  /// Shows the talriLin section and loads its insert control only when GetTalriLinInterfaces
  /// returns a non-empty list.
  /// </summary>
  private void ShowTalriLinDeviceInsert()
  {
    List<HBZalsazoGatewayInterface> TalriLinInterfaces = this.GetTalriLinInterfaces();

    // Without any talriLin gateway interface the insert section is hidden and no insert control is
    // loaded.
    if (TalriLinInterfaces == null || TalriLinInterfaces.Count < 1)
    {
      this.DivInsertTalriLinDevices.Visible = false;
      return;
    }
    else
      this.DivInsertTalriLinDevices.Visible = true;

    Panels_Computer_Assistants_InsertElement_InsertTalriLinDevice NewUc = (Panels_Computer_Assistants_InsertElement_InsertTalriLinDevice)LoadControl("~/Panels/Computer/Assistants/InsertElement/InsertTalriLinDevice.ascx");
    NewUc.Map = this.InsertNewElementsHiddenMap.Value;
    NewUc.PosX = this.InsertNewElementsHiddenPosX.Value;
    NewUc.PosY = this.InsertNewElementsHiddenPosY.Value;
    // The control receives every talriLin gateway interface found, not just one.
    NewUc.HBZalsazoGatewayInterfaces = TalriLinInterfaces;
    // The control goes into the NewTalriLinDevices container and receives the same map and
    // position as the cards.
    this.NewTalriLinDevices.Controls.Add(NewUc);
  }

}
