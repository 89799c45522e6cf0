/*
 * Reads the URL-decoded "device" query value, builds a cloud device from the house base path and
 * that value, and labels the config tab from it. This happens in Page_Init, and the device is kept
 * in a field.
 */
using System;
using System.Web;
using HouseBaseData;

public partial class Panels_Computer_Assistants_Devices_ConfigDevice : Visi2PageBase
{
    private HouseBaseData.Controls.Devices.HBCloudDevice _hbCloudDevice;

    protected void Page_Init(object sender, EventArgs e)
    {
        // The value is the device address that the device list page URL-encodes into this link, so
        // it is decoded the same way here.
        var dev = Visi2Helper.UrlDecode(Request.QueryString["device"]);

        _hbCloudDevice = new HouseBaseData.Controls.Devices.HBCloudDevice(Visi2Helper.HouseBasePath, dev);

        ConfigTabCloudDevice.Tab = _hbCloudDevice.ManufacturerId + " " + _hbCloudDevice.ProductId;
        // Concatenating the device calls its ToString for the title text.
        ConfigTabCloudDevice.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + _hbCloudDevice;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }
}
