/*
 * Looks up a queued device by the number the user typed and opens its configuration, or returns to
 * the new-devices list with an error message.
 */
using System;
using Resources;

namespace UserControls.ZeroConfig
{
    public partial class UserControls_ZeroConfig_NewNumberedDeviceControl : System.Web.UI.UserControl
    {
        protected void Page_Load(object sender, EventArgs e)
        {
        }
        protected void ButtonConfig_OnClick(object sender, EventArgs e)
        {
            var msg = string.Empty;

            if (string.IsNullOrEmpty(TextBoxDeviceNumber.Text))
                msg = Resource.ZERO_CONFIG_MSG_ERROR_INSER_VALID_DEVICE_NUMBER;
            else {
                // The queue key is the number with a leading underscore, so entering 12 looks up
                // "_12"; whitespace-only input is not caught above and reaches this lookup.
                var newDevice = HouseBaseData.Controls.HBZeroConfigNewDevice.GetNewDeviceInQueue("_" + TextBoxDeviceNumber.Text);
                if (newDevice.Exists())
                {
                    Response.Redirect(
                        "/Visi2/Panels/Computer/ZeroConfig/PopUpSingleInsert.aspx?Name=" +
                        Visi2Helper.UrlEncode(newDevice.EntryName));
                }
                else msg = string.Format(Resource.ZERO_CONFIG_MSG_ERROR_INSER_INVALID_OR_USED_DEVICE_NUMBER, TextBoxDeviceNumber.Text);
            }
            // msg stays empty when the device was found, so this second redirect runs only for the
            // empty-input and not-found cases.
            if(!string.IsNullOrEmpty(msg))
                Response.Redirect(
                    "/Visi2/Panels/Computer/ZeroConfig/PopUpNewDevices.aspx?error=" +
                    Visi2Helper.UrlEncode(msg));
        }

        public UserControls_Button GetConfigButton()
        {
            return ButtonConfig;
        }
    }
}
