/*
 * Builds the settings form for choosing how a KNX connection is made (IP tunnel, IP routing, USB
 * or a manual connection GUID with a raw parameter string) and turns the form back into a GUID, a
 * parameter string and a physical address. The host assigns ConnectionGuid, ConnectionParameter
 * and PhysicalAddress before the first load. On that load, Page_Load selects the stored type,
 * which shows one panel, then fills that panel's inputs from the stored parameter string. The
 * property getters later read only the visible panel, so the panel flags set by the selection
 * handler decide what is saved.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using InterfacesAndClasses2;
using NetworkHelper = InterfacesAndClasses2.NetworkHelper;

public class UserControls_Config_KnxConnectionControl : UserControl
{
    /// <summary>
    /// Matched against the connection type list values to decide which panel is shown; any other
    /// value, including empty, shows the manual panel.
    /// </summary>
    private const string KNX_CONNECTION_GUID_USB = "273a2b65-f373-417d-8ab9-cc4399d6cc12";
    private const string KNX_CONNECTION_GUID_IP = "13bec8e3-969d-4604-83f4-5ebf418e54f6";
    private const string KNX_CONNECTION_GUID_IP_ROUTING = "1c5936c7-157a-4be5-80b0-32d349a095b6";

    /// <summary>
    /// Each input is paired with a sub-row wrapper, and the Div fields are the four panels toggled
    /// by the connection type.
    /// </summary>
    protected ListBox ListBoxConnectionType;
    protected TextBox TextBoxIpName;
    protected UserControls_Config_ConfigSubRowControl SubRowIpName;
    protected TextBox TextBoxIpAddress;
    protected UserControls_Config_ConfigSubRowControl SubRowIpAddress;
    protected TextBox TextBoxIpPort;
    protected UserControls_Config_ConfigSubRowControl SubRowIpPort;
    protected UserControls_Config_BoolControl BoolIpNat;
    protected UserControls_Config_ConfigSubRowControl SubRowIpNat;
    protected HtmlGenericControl DivIp;
    protected ListBox ListBoxUsbDevices;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowUsbDevices;
    protected ListBox ListBoxUsbDeviceNumber;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowUsbDeviceNumber;
    protected TextBox TextBoxUSBPhysAddr;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowUSBPhysAddr;
    protected HtmlGenericControl DivUsb;
    protected ListBox ListBoxIpRoutingNic;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowIpRoutingNic;
    protected TextBox TextBoxIpRoutingName;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowIpRoutingName;
    protected TextBox TextBoxIpRoutingAddress;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowIpRoutingAddress;
    protected TextBox TextBoxIpRoutingPort;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowIpRoutingPort;
    protected TextBox TextBoxIpPhysAdd;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowIpPhysAdd;
    protected HtmlGenericControl DivIpRouting;
    protected TextBox TextBoxCustomConnectionGuid;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowCustomConnectionGuid;
    protected TextBox TextBoxCustomConnectionParameter;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowCustomConnectionParameter;
    protected HtmlGenericControl DivManual;

    protected void Page_Init(object sender, EventArgs e)
    {
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Only the first request is initialised, so values the user typed are kept across
        // postbacks.
        if (!IsPostBack)
        {
            // Must run before the USB and IP steps below, because it sets the panel visibility
            // those steps test.
            InitConnectionGuid();
            InitUsbDevices();

            foreach (var adapter in NetworkHelper.GetActiveNetworkInterfaces())
            {
                // Adding a string makes the item's text and value both the adapter description,
                // which is what the stored NIC value is compared with.
                ListBoxIpRoutingNic.Items.Add(adapter.Description);
            }

            // Both IP panels share the Name and Port keys, so both receive them and the hidden one
            // keeps the same values if the user switches type.
            if (DivIp.Visible || DivIpRouting.Visible)
            {
                TextBoxIpName.Text = ReadParam(_connectionParameter, "Name");
                TextBoxIpRoutingName.Text = ReadParam(_connectionParameter, "Name");

                TextBoxIpPort.Text = ReadParam(_connectionParameter, "Port");
                TextBoxIpRoutingPort.Text = ReadParam(_connectionParameter, "Port");

                if (DivIp.Visible)
                {
                    TextBoxIpAddress.Text = ReadParam(_connectionParameter, "IpAddr");
                    // Case-insensitive, so a stored NAT of On or ON also sets the flag; any other
                    // value, or a missing key, clears it.
                    BoolIpNat.BoolValue = ReadParam(_connectionParameter, "NAT").ToLower().Equals("on");
                }
                else
                {
                    TextBoxIpRoutingAddress.Text = ReadParam(_connectionParameter, "IpAddr");
                    Visi2Helper.ListBoxSelectOrInsertValue(ListBoxIpRoutingNic, ReadParam(_connectionParameter, "NIC"));
                    TextBoxIpPhysAdd.Text = _physicalAddress;
                }
            }

            // Defaults fill any field left blank, either because the stored string lacked the key
            // or because its panel was not the stored type.
            if (string.IsNullOrEmpty(TextBoxIpName.Text)) TextBoxIpName.Text = "IP/KNX Router";
            if (string.IsNullOrEmpty(TextBoxIpPort.Text)) TextBoxIpPort.Text = "3671";
            if (string.IsNullOrEmpty(TextBoxIpRoutingName.Text))
                TextBoxIpRoutingName.Text = "IP/KNX Router";
            if (string.IsNullOrEmpty(TextBoxIpRoutingAddress.Text))
                TextBoxIpRoutingAddress.Text = "224.0.23.12";
            if (string.IsNullOrEmpty(TextBoxIpRoutingPort.Text))
                TextBoxIpRoutingPort.Text = "3671";
            if (string.IsNullOrEmpty(TextBoxIpPhysAdd.Text)) TextBoxIpPhysAdd.Text = "15.15.255";

            // The raw stored values always go into the manual fields, so switching to manual shows
            // exactly what was saved.
            TextBoxCustomConnectionGuid.Text = _connectionGuid;
            TextBoxCustomConnectionParameter.Text = _connectionParameter;
        }
    }

    /// <summary>
    /// Expects ConnectionGuid to have been assigned, since it trims and lowercases the stored value
    /// before comparing it with each item value.
    /// </summary>
    private void InitConnectionGuid()
    {
        foreach (ListItem li in ListBoxConnectionType.Items)
        {
            if (li.Value.Equals(_connectionGuid.Trim().ToLower()))
            {
                ListBoxConnectionType.SelectedValue = li.Value;
                // The trailing star marks the entry that matches the saved configuration.
                ListBoxConnectionType.SelectedItem.Text = ListBoxConnectionType.SelectedItem.Text + " *";
                ListBoxConnectionType.SelectedItem.Value = li.Value;

                break;
            }
        }

        // No item matched, so the item with an empty value is selected, which the selection
        // handler treats as the manual panel.
        if (ListBoxConnectionType.SelectedIndex == -1)
        {
            ListBoxConnectionType.SelectedValue = string.Empty;
            ListBoxConnectionType.SelectedItem.Text = ListBoxConnectionType.SelectedItem.Text + " *";
            ListBoxConnectionType.SelectedItem.Value = string.Empty;
        }

        // Changing SelectedValue in code does not raise the list's event, so the handler is called
        // directly to set panel visibility.
        ListBoxConnectionType_OnSelectedIndexChanged(ListBoxConnectionType, EventArgs.Empty);
    }

    private void InitUsbDevices()
    {
        // Connected devices are listed with their symbolic link as the value, which is the form
        // the stored Path key uses.
        foreach (USBDevice usbDevice in USBDevicesHelper.GetConnectedDevices())
        {
            var listItem = new ListItem(usbDevice.ToString(), usbDevice.SymbolicLink);
            ListBoxUsbDevices.Items.Add(listItem);
        }

        if (DivUsb.Visible)
        {
            string path = ReadParam(_connectionParameter, "Path");
            foreach (ListItem li in ListBoxUsbDevices.Items)
            {
                // Comparison ignores case and surrounding spaces, so a stored path differing only
                // in case still selects the connected device.
                if (string.Equals(li.Value.Trim(), path.Trim(), StringComparison.CurrentCultureIgnoreCase))
                {
                    ListBoxUsbDevices.SelectedValue = li.Value;
                    ListBoxUsbDevices.SelectedItem.Text = ListBoxUsbDevices.SelectedItem.Text + " *";
                    ListBoxUsbDevices.SelectedItem.Value = li.Value;

                    break;
                }
            }

            // The stored device is not connected, so an entry for its path is added and selected
            // anyway, keeping the saved choice rather than losing it.
            if (ListBoxUsbDevices.SelectedIndex == -1)
            {
                var listItem = new ListItem(path, path);
                ListBoxUsbDevices.Items.Add(listItem);

                foreach (USBDevice usbDevice in USBDevicesHelper.GetAllDevices())
                {
                    // If the path belongs to a known but unplugged device, its description plus a
                    // not-connected note replaces the bare path as the label.
                    if (string.Equals(usbDevice.SymbolicLink.Trim(), path.Trim(), StringComparison.CurrentCultureIgnoreCase))
                    {
                        listItem.Text = usbDevice + " [" + Resources.Resource.MSG_NOT_CONNECTED + "]";
                    }
                }
                ListBoxUsbDevices.SelectedValue = path;
                ListBoxUsbDevices.SelectedItem.Text = ListBoxUsbDevices.SelectedItem.Text + " *";
                ListBoxUsbDevices.SelectedItem.Value = path;
            }

            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxUsbDeviceNumber, ReadParam(_connectionParameter, "Device"));
            TextBoxUSBPhysAddr.Text = _physicalAddress;
        }

        if (string.IsNullOrEmpty(TextBoxUSBPhysAddr.Text)) TextBoxUSBPhysAddr.Text = "15.15.255";
    }

    private string _connectionGuid;
    public string ConnectionGuid
    {
        get
        {
            // The manual item has an empty value, so an empty selection falls back to the GUID
            // typed in the custom field.
            var result = ListBoxConnectionType.SelectedValue;
            if (string.IsNullOrEmpty(result)) result = TextBoxCustomConnectionGuid.Text;
            return result;
        }
        set
        {
            _connectionGuid = value;
            // Normalises null to empty.
            if (string.IsNullOrEmpty(_connectionGuid)) { _connectionGuid = string.Empty; }
        }
    }

    private string _connectionParameter;
    public string ConnectionParameter
    {
        get
        {
            // Only the visible panel is serialised, using the same quoted key='value' pairs that
            // ReadParam parses, for example Name='Router';IpAddr='…';Port='3671';NAT='off'.
            if (DivIp.Visible)
            {
                return "Name='" + TextBoxIpName.Text + "';IpAddr='" + TextBoxIpAddress.Text + "';Port='" + TextBoxIpPort.Text + "';NAT='" + (BoolIpNat.BoolValue ? "on" : "off") + "'";
            }
            else if (DivIpRouting.Visible)
            {
                return "NIC='" + ListBoxIpRoutingNic.SelectedValue + "';Name='" + TextBoxIpRoutingName.Text + "';IpAddr='" + TextBoxIpRoutingAddress.Text + "';Port='" + TextBoxIpRoutingPort.Text + "'";
            }
            else if (DivUsb.Visible)
            {
                return "Device=" + ListBoxUsbDeviceNumber.SelectedValue + ";Path=" + ListBoxUsbDevices.SelectedValue + "'";
            }
            else
            {
                return TextBoxCustomConnectionParameter.Text;
            }
        }
        set
        {
            _connectionParameter = value;
            if (string.IsNullOrEmpty(_connectionParameter)) { _connectionParameter = string.Empty; }
        }
    }

    private string ReadParam(string haystack, string needle, string defaultValue = "")
    {
        var result = string.Empty;
        // Splits on semicolons and takes the first entry whose lowercased text starts with the
        // lowercased key, so the test is a prefix match. For Name='Router';Port='3671' and key
        // port, the text after the first equals sign is trimmed and stripped of quotes, giving
        // 3671.
        var parameters = haystack.Trim().Split(';');
        foreach (var param in parameters)
        {
            if (param.ToLower().StartsWith(needle.ToLower()))
            {
                // A matching entry without an equals sign returns empty at once, so the default
                // value is not applied in that case.
                if (param.IndexOf('=') == -1) return result;
                result = param.Substring(param.IndexOf('=') + 1); result = result.Trim().Trim('\''); break;
            }
        }

        // A missing key or a blank value yields the default value.
        if (string.IsNullOrWhiteSpace(result)) result = defaultValue;
        return result;
    }

    private string _physicalAddress;
    public string PhysicalAddress
    {
        get
        {
            // Only the routing and USB panels have a physical address field, so the IP tunnel and
            // manual types report an empty address.
            if (DivIp.Visible) return "";
            else if (DivIpRouting.Visible) return TextBoxIpPhysAdd.Text;
            else if (DivUsb.Visible) return TextBoxUSBPhysAddr.Text;
            else return "";
        }
        set
        {
            _physicalAddress = value;
            if (string.IsNullOrEmpty(_physicalAddress)) { _physicalAddress = string.Empty; }
        }
    }

    protected System.Web.Profile.DefaultProfile Profile
    {
        // Typed access to the request's profile object.
        get { return (System.Web.Profile.DefaultProfile)this.Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)this.Context.ApplicationInstance;
        }
    }

    protected void ListBoxConnectionType_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        // The three comparisons are exclusive and the manual panel is their complement, so exactly
        // one panel is visible after this runs.
        DivIp.Visible = ListBoxConnectionType.SelectedValue == KNX_CONNECTION_GUID_IP;
        DivUsb.Visible = ListBoxConnectionType.SelectedValue == KNX_CONNECTION_GUID_USB;
        DivIpRouting.Visible = ListBoxConnectionType.SelectedValue == KNX_CONNECTION_GUID_IP_ROUTING;

        DivManual.Visible = !DivIp.Visible && !DivUsb.Visible && !DivIpRouting.Visible;
    }
}
