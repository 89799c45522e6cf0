/*
 * Renders one queued zero-config device as a card and lets the user open its configuration.
 * Page_Load copies the four display strings from the assigned device into the header, title,
 * footer and info elements, then picks a picture. If the device's thumbnail file exists on disk,
 * it shows a 60x60 thumbnail generated from that file; otherwise it shows a stock symbol chosen by
 * device type. The config button redirects to the single-insert page with the device's entry name
 * in the query. Both handlers read the device through the same field, so NewDevice must be
 * assigned before either runs.
 */
using System;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.IO;
using HouseBaseData.Controls;

namespace UserControls.ZeroConfig
{
    public partial class UserControls_ZeroConfig_NewDeviceControl : UserControl
    {
        private HBZeroConfigNewDevice _newDevice;

        protected void Page_Load(object sender, EventArgs e)
        {
            // If NewDevice was not assigned before load, this throws a NullReferenceException.
            DivHeader.InnerText = NewDevice.DisplayHeader;
            DivTitle.InnerText = NewDevice.DisplayTitle;
            DivFooter.InnerText = NewDevice.DisplayFooter;
            DivInfo.InnerText = NewDevice.DisplayInfo;

            // Picture
            if (File.Exists(_newDevice.DisplayThumbnailFullPath))
                ImagePic.ImageUrl =
                    "/Visi2/_Library/CreateThumbnail.aspx?path=" +
                    Visi2Helper.UrlEncode(_newDevice.DisplayThumbnailFullPath) + "&Width=60&Height=60";
            else
            {
                // Every switch branch and the catch assign image, so it is always set before the
                // URL is built; Thermo and Temperature share one icon, as do the two alarm arming
                // types.
                string image;
                try
                {
                    switch (NewDevice.HouseBaseType)
                    {
                        case HouseBaseData.Enum.HouseBaseType.Relay:
                            image = "relais60x60.png";
                            break;

                        case HouseBaseData.Enum.HouseBaseType.Dimmer:
                            image = "dimmer60x60.png";
                            break;

                        case HouseBaseData.Enum.HouseBaseType.Thermo:
                        case HouseBaseData.Enum.HouseBaseType.Temperature:
                            image = "temp60x60.png";
                            break;

                        case HouseBaseData.Enum.HouseBaseType.Shutter:
                            image = "shutter60x60.png";
                            break;

                        case HouseBaseData.Enum.HouseBaseType.Action:
                            image = "switch60x60.png";
                            break;

                        case HouseBaseData.Enum.HouseBaseType.AlarmArmHome:
                        case HouseBaseData.Enum.HouseBaseType.AlarmArmAway:
                            image = "alarm60x60.png";
                            break;

                        case HouseBaseData.Enum.HouseBaseType.Indicator:
                            image = "indicator60x60.png";
                            break;

                        default:
                            image = "Question60x60.png";
                            break;
                    }
                }
                catch
                {
                    // Any exception while reading the type falls back to the same question-mark
                    // icon used for an unknown type.
                    image = "Question60x60.png";
                }
                ImagePic.ImageUrl = "/Visi2/Theme/Symbols/Assistant/" + image;
            }

            ImagePic.Attributes["style"] = "cursor:pointer";
            // This uses the full-size picture path rather than the thumbnail path, and the click
            // script is attached whichever image was shown.
            ImagePic.Attributes["onclick"] = Visi2Helper.GetScriptShowImageFullscreen(_newDevice.DisplayPictureFullPath);
        }

        protected void ButtonConfig_OnClick(object sender, EventArgs e)
        {
            Response.Redirect(
                "/Visi2/Panels/Computer/ZeroConfig/PopUpSingleInsert.aspx?Name=" +
                Visi2Helper.UrlEncode(_newDevice.EntryName));
        }

        public HBZeroConfigNewDevice NewDevice
        {
            get { return _newDevice; }
            set { _newDevice = value; }
        }
    }
}
