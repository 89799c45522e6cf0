/*
 * Renders one found gateway entry. The host must set ReadyToAssignGateway before the control
 * loads. Page_Load then writes the gateway's interface, name, address, type, pair mode and status
 * into data attributes, labels, an image and the pair button's click script. That script passes
 * the values to the client-side PairingStates script, and the pair status decides whether the
 * button stays visible and whether a push-link hint appears. Any exception during load is
 * swallowed, so the entry may be left partly filled.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

using WebSocketSharp;

using HouseBaseData.Controls.ReadyToAssign;

public partial class Panels_Computer_Assistants_InsertElement_FoundGateway : UserControl
{
    #region Controls

    protected HtmlGenericControl DeviceImage;
    protected Label LabelDeviceType;
    protected Label LabelAddress;
    protected Label LabelPairmode;
    protected HtmlGenericControl ButtonPair;
    protected HtmlGenericControl ButtonRemove;
    protected HtmlGenericControl DeviceEntry;

    #endregion

    #region Properties

    /// <summary>
    /// Performant access to Profile object.
    /// </summary>
    protected new System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return (System.Web.Profile.DefaultProfile)this.Context.Profile;
        }
    }

    /// <summary>
    /// Performant access to the application object.
    /// </summary>
    protected new ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)this.Context.ApplicationInstance;
        }
    }

    /// <summary>
    /// Device details.
    /// </summary>
    public HBReadyToAssignGateway ReadyToAssignGateway { get; set; }

    #endregion

    #region Event handler

    protected void Page_Load(object sender, EventArgs e)
    {
        try
        {
            // Puts the interface and entry name on the entry element as data attributes.
            DeviceEntry.Attributes["data-InterfaceName"] = ReadyToAssignGateway.Interface;
            DeviceEntry.Attributes["data-GatewayName"] = ReadyToAssignGateway.EntryName;
            // Each value is JavaScript-string-encoded before it goes inside single quotes, so a
            // quote or backslash in a value cannot end the literal early. The trailing "return
            // false" cancels the element's default click action.
            ButtonPair.Attributes["onclick"] = string.Format("PairingStates.StartPairing(new Gateway('{0}','{1}','{2}','{3}'));return false;",
                HttpUtility.JavaScriptStringEncode(ReadyToAssignGateway.Interface), HttpUtility.JavaScriptStringEncode(ReadyToAssignGateway.Address),
                HttpUtility.JavaScriptStringEncode(ReadyToAssignGateway.DeviceType), HttpUtility.JavaScriptStringEncode(ReadyToAssignGateway.PairMode.ToString()));

            // A null DeviceType makes GetImageBasedOnType throw. The empty catch swallows this,
            // and the labels and pair-button state below are then left unset.
            var strBackImageUrl = GetImageBasedOnType(ReadyToAssignGateway.DeviceType);
            // A blank URL falls back to the gear icon classes. Otherwise the URL is appended to
            // any existing inline style as a background image.
            if (string.IsNullOrWhiteSpace(strBackImageUrl))
            {
                DeviceImage.Attributes["class"] += " tmi-gear1 font-40 pl-2";
            }
            else
            {
                DeviceImage.Attributes["style"] += " background-image: url('" + strBackImageUrl + "');";
            }
            // Null or empty values become string.Empty, so the labels never receive null.
            LabelDeviceType.Text = !ReadyToAssignGateway.DeviceType.IsNullOrEmpty() ? ReadyToAssignGateway.DeviceType : string.Empty;
            LabelAddress.Text = !ReadyToAssignGateway.Address.IsNullOrEmpty() ? ReadyToAssignGateway.Address : string.Empty;
            // found and existingDeleted hide the pair button. new_entry and existing_entry keep it
            // and set an HTML hint asking the user to press the bridge's push-link key. Statuses
            // not listed leave both unchanged.
            switch (ReadyToAssignGateway.PairStatus)
            {
                case HBReadyToAssignPairStatus.found:
                case HBReadyToAssignPairStatus.existingDeleted:
                    ButtonPair.Visible = false;
                    break;
                case HBReadyToAssignPairStatus.new_entry:
                case HBReadyToAssignPairStatus.existing_entry:
                    LabelPairmode.Text = "Drücken Sie auf Ihrer HUE-Bridge die <b>Push-Link</b>-Taste.";
                    break;
            }
        }
        catch
        {
        }
    }

    /// <summary>
    /// Gets the image url based on the device type.
    /// </summary>
    /// <param name="deviceType">The device type.</param>
    /// <returns>Image url, the unknown gateway image if the type is not defined.</returns>
    private string GetImageBasedOnType(string deviceType)
    {
        // Matching ignores case through ToLower, so "PhilipsHue" and "PHILIPSHUE" both give the
        // Philips Hue image. Every other type gets the unknown gateway image.
        switch (deviceType.ToLower())
        {
            case "philipshue":
                return "/Visi2/img/Integrate/Gateway/PhilipsHue.png";
            default:
                return "/Visi2/img/Integrate/Gateway/Unknown.png";
        }
    }
    #endregion
}
