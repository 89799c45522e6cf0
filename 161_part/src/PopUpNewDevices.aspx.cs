/*
 * Lists each new zero-config device as a NewDeviceControl, rebuilt on every request so postbacks
 * find the same controls. The title shows the device count or a no-devices text, the bulk-insert
 * button appears only when there is at least one device, and error or info text is taken
 * URL-decoded from the query string.
 */
using System;
using System.Web;
using HouseBaseData;
using HouseBaseData.Controls;
using UserControls.ZeroConfig;
using System.Web.UI;
using HouseBaseData.Enum;

public partial class Panels_Computer_ZeroConfig_PopUpNewDevices : Visi2PageBase
{
    #region Profile Property

    protected new System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected new ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    #endregion Profile Property

    #region Master Page Property

    public new MasterPages_PopUpMain Master
    {
        get { return (MasterPages_PopUpMain)base.Master; }
    }

    #endregion Master Page Property

    private static string _referer = string.Empty;

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            _referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
        }

        DivError.InnerText = !string.IsNullOrEmpty(Request.QueryString["error"]) ? Visi2Helper.UrlDecode(Request.QueryString["error"]) : string.Empty;
        DivMsg.InnerText = !string.IsNullOrEmpty(Request.QueryString["msg"]) ? Visi2Helper.UrlDecode(Request.QueryString["msg"]) : string.Empty;

        InitNewDevices();

        // Bulk insert is offered only when at least one device is listed.
        ButtonGotoBulkInsert.Visible = PlaceHolderNewDevices.Controls.Count > 0;
        LabelTitle.Text = PlaceHolderNewDevices.Controls.Count > 0 ? Resources.Resource.ZERO_CONFIG_NEW_DEVICES + " (" + PlaceHolderNewDevices.Controls.Count + ")" : Resources.Resource.ZERO_CONFIG_NEW_DEVICES_NO;
        // Enter triggers the configure button of the numbered-device control, whatever the list
        // contains.
        Master.SetDefaultButton(NewNumberedDevice.GetConfigButton());
    }

    private void InitNewDevices()
    {
        var hbZeroConfigNewDevices = HBZeroConfigNewDevice.GetAllNewDevices(false);
        foreach (var device in hbZeroConfigNewDevices)
        {
            var newDeviceControl = (UserControls_ZeroConfig_NewDeviceControl)LoadControl("~/UserControls/ZeroConfig/NewDeviceControl.ascx");
            newDeviceControl.NewDevice = device;

            PlaceHolderNewDevices.Controls.Add(newDeviceControl);
        }
    }
}
