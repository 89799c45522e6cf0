/*
 * Renders one discovered device as an entry in the assign list. Page_Load copies the device's
 * interface and entry name into data attributes and into inline click handlers that call
 * client-side functions to insert, hide, unhide or identify it. It also fills the labels from
 * localized display texts and picks a background image through GetImageBasedOnType, which checks
 * for image files on disk and falls back step by step. ReadyToAssignDevice must be set before
 * Page_Load runs. Any exception in Page_Load is swallowed, so the entry may render only partly
 * filled.
 */
using System;
using System.IO;
using System.Web;
using HouseBaseData;
using HouseBaseData.Controls.ReadyToAssign;
using HouseBaseData.Enum;

/// <summary>
/// Steuerelementklasse für die Anzeige eines gefundenen Gerätes in einem Interface.
/// </summary>
public partial class Panels_Computer_Assistants_InsertElement_FoundDevice : System.Web.UI.UserControl
{
    /// <summary>
    /// Objekt, welches die anzuzeigenden Informationen beinhaltet
    /// </summary>
    public HBReadyToAssignDevice ReadyToAssignDevice { get; set; }

    /// <summary>
    /// Die Seite wird geladen.
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Page_Load(object sender, EventArgs e)
    {
        try
        {
            DeviceEntry.Attributes["data-InterfaceName"] = ReadyToAssignDevice.Interface;
            DeviceEntry.Attributes["data-DeviceName"] = ReadyToAssignDevice.EntryName;
            // JavaScriptStringEncode escapes quotes and backslashes so the names can sit inside
            // the single-quoted JavaScript literals below; the data attributes above take the raw
            // values.
            string jsInterface = HttpUtility.JavaScriptStringEncode(ReadyToAssignDevice.Interface);
            string jsEntryName = HttpUtility.JavaScriptStringEncode(ReadyToAssignDevice.EntryName);

            // The third argument reads the textbox value in the browser at click time through its
            // ClientID, so the name the user typed is sent, not the one rendered by the server.
            ButtonInsertElement.Attributes["onclick"] = string.Format("CallInsertDevice('{0}', '{1}', $('#{2}')[0].value);", 
                                                                        jsInterface, 
                                                                        jsEntryName,
                                                                        TextBoxDisplayName.ClientID);


            // Devices the user has hidden get the hiddenByUser class on both the entry and its
            // unhide button, so client code can select them; the entry and its hide button start
            // out not displayed.
            if (ReadyToAssignDevice.IsHiddenByUser)
            {
                DeviceEntry.Attributes["class"] = DeviceEntry.Attributes["class"] + " hiddenByUser";
                UnhideDeviceFunction.Attributes["class"] = UnhideDeviceFunction.Attributes["class"] + " hiddenByUser";
                DeviceEntry.Style["Display"] = "none";
                HideDeviceFunction.Style["Display"] = "none";
            }
            // The unhide button starts out not displayed for every device, hidden or not.
            UnhideDeviceFunction.Style["Display"] = "none";
            // return false cancels the element's default action, so no postback follows; fadeOut
            // on the closest .deviceEntry removes the whole entry from view at once.
            HideDeviceFunction.Attributes["onclick"] = string.Format("CallHideDevice('{0}', '{1}');$(this).closest('.deviceEntry').fadeOut();return false;",
                                                                        jsInterface,
                                                                        jsEntryName);
            UnhideDeviceFunction.Attributes["onclick"] = string.Format("CallUnhideDevice('{0}', '{1}');$(this).fadeOut();return false;",
                                                                        jsInterface,
                                                                        jsEntryName);
            var displayCanIdentify = ReadyToAssignDevice.DisplayCanIdentify;
            // The identify button is offered only when DisplayCanIdentify exists and reports
            // CanIdentify; with Visible false it is not rendered at all.
            if (displayCanIdentify != null && displayCanIdentify.CanIdentify)
            {
                IdentifyDeviceFunction.Visible = true;
                IdentifyDeviceFunction.Attributes["onclick"] = string.Format("CallIdentifyDevice('{0}', '{1}');return false;",
                                                                             jsInterface,
                                                                             jsEntryName);
            } else
            {
                IdentifyDeviceFunction.Visible = false;
            }

            string imgPath = GetImageBasedOnType(ReadyToAssignDevice.ImageType);
            // The url is appended to the existing inline style, so styles already set in markup
            // are kept.
            DeviceImage.Attributes["style"] = DeviceImage.Attributes["style"] + " background-image: url('" + imgPath + "');";

            // Each display text is resolved through the resource manager, and a missing one
            // becomes an empty string. Info2 instead falls back to the FIRST_SEEN text and the
            // FirstSeen value.
            LabelDisplayTitle.Text = (ReadyToAssignDevice.DisplayTitle != null ? ReadyToAssignDevice.DisplayTitle.GetString(Resources.Resource.ResourceManager) : string.Empty);
            LabelDisplayDescription.Text = (ReadyToAssignDevice.DisplayDescription != null ? ReadyToAssignDevice.DisplayDescription.GetString(Resources.Resource.ResourceManager) : string.Empty);
            LabelDisplayDescription.ToolTip = LabelDisplayDescription.Text;
            LabelDisplayInfo1.Text = (ReadyToAssignDevice.DisplayInfo1 != null ? ReadyToAssignDevice.DisplayInfo1.GetString(Resources.Resource.ResourceManager) : string.Empty);
            LabelDisplayInfo2.Text = (ReadyToAssignDevice.DisplayInfo2 != null ? ReadyToAssignDevice.DisplayInfo2.GetString(Resources.Resource.ResourceManager) : string.Format("{0}: {1}", Resources.Resource.FIRST_SEEN, ReadyToAssignDevice.FirstSeen));

            // The textbox is prefilled with the description. Its keypress handler searches the
            // same entry for an element whose id ends in CheckBoxAddDevice, because ASP.NET
            // prefixes client IDs, and ticks it.
            TextBoxDisplayName.Text = LabelDisplayDescription.Text;
            TextBoxDisplayName.Attributes["onkeypress"] = "let o = $(this).closest('.deviceEntry').find('[id $= \"CheckBoxAddDevice\"]')[0]; if(o) o.checked = true;";
        }
        catch
        {

        }
    }

    /// <summary>
    /// Expects the form "Category_Variant" and maps it to
    /// /Visi2/img/Integrate/Category/Variant.png. For a value such as "Light_Dimmer",
    /// Light/Dimmer.png is used if it exists, else Light/Default.png, else Unknown.png. "Light_"
    /// uses Default, while "Light" or "A_B_C" gives Unknown.png.
    /// </summary>
    private string GetImageBasedOnType(string imageType)
    {
        if (string.IsNullOrWhiteSpace(imageType))
            return "/Visi2/img/Integrate/Unknown.png";

        ImageType imageTypeEnum;
        // A value that is not in ImageType is only logged together with the session's house base
        // id; the path is still derived from the raw string.
        if (!Enum.TryParse(imageType, true, out imageTypeEnum))
        {
            CloudDataStoreHelper.LogCloudData($"GetImageBasedOnType: ImageType ({imageType}) is unknown. HouseBaseGuid: {(Session["HouseBaseGuid"] != null ? Session["HouseBaseGuid"].ToString() : "")}");
        }

        string[] imageTypeParts = imageType.Split('_');
        if (imageTypeParts.Length != 2)
        {
            return "/Visi2/img/Integrate/Unknown.png";
        }

        if (string.IsNullOrEmpty(imageTypeParts[1]))
            imageTypeParts[1] = "Default";
        string returnStr = $"/Visi2/img/Integrate/{imageTypeParts[0]}/{imageTypeParts[1]}.png";
        // MapPath turns the virtual path into a physical one for the existence check.
        if (!File.Exists(Context.Server.MapPath(returnStr)))
        {
            returnStr = $"/Visi2/img/Integrate/{imageTypeParts[0]}/Default.png";
            if (!File.Exists(Context.Server.MapPath(returnStr)))
                returnStr = $"/Visi2/img/Integrate/Unknown.png";
        }
        return returnStr;
    }

    /// <summary>
    /// Server-side counterpart of the keypress handler: any change to the name marks the device for
    /// adding on postback.
    /// </summary>
    protected void TextBoxDisplayName_OnTextChanged(object sender, EventArgs e)
    {
        CheckBoxAddDevice.Checked = true;
    }
}
