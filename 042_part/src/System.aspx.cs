/*
 * A configuration page for system identity, address, geographic position, debug logging, network
 * adapter addressing, the license and the startup program. InitInstance links the page to its tab
 * container, and InitControl fills the fields from the daemon and controller access objects.
 * Network settings flow through ListBoxNic: RefreshNetworkList builds one entry per usable
 * address, and the selection handler copies the stored IP settings into the form for the
 * phone-home adapter. The save handler then stores the form, applies it to Windows adapters
 * through WMI, rereads the settings and rebuilds the list.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Net.NetworkInformation;
using System.Security.Principal;
using System.Management;
using System.ServiceProcess;

using InterfacesAndClasses;
using AutomationSystemHandling;

public partial class Panels_Computer_Assistants_System_System : ConfigPage
{
    override protected void InitInstance()
    {
        // The page heading and an optional cancel target come from the configuration read through
        // ButtonBackBone.
        PageHeadLiteral = ButtonBackBone.getConfig("NAME");

        String tPage = ButtonBackBone.getConfig("PAGE");
        // An empty PAGE entry leaves the container's cancel target unchanged.
        if (tPage != "")
        {
            this.ConfigTabPositionTabs.CancelRedirect = tPage;
        }

        // Exposes the tab container's editor and bar to the base page.
        ConfigEditElement = ConfigTabPositionTabs.ConfigEditElement;

        ConfigBarControl = ConfigTabPositionTabs.ConfigBarControl;

    }

    override protected void InitControl()
    {
        // Runs the base initialisation first, then overwrites the fields with the stored values.
        base.InitControl();

        SystenNameTextBox.Text = ButtonBackBone.DataManager.DaemonAccess.SystemName;
        TextBoxEmail.Text = ButtonBackBone.DataManager.DaemonAccess.Email;

        SystemAddressTextBox.Text = ButtonBackBone.DataManager.DaemonAccess.Address;
        SystenPostalCodeTextBox.Text = ButtonBackBone.DataManager.DaemonAccess.PostalCode;
        TextBoxPosLongitude.Text = ButtonBackBone.DataManager.DaemonAccess.PosLongitude;
        TextBoxPosLatitude.Text = ButtonBackBone.DataManager.DaemonAccess.PosLatitude;

        // Setting BoolValue also repaints the switch colors.
        BoolLogDebugInfo.BoolValue = ButtonBackBone.DataManager.DaemonAccess.LogDebugInfo;

        // The adapter list is built only on the first request, so postbacks keep the selection the
        // user made.
        if (!IsPostBack)
        {
            RefreshNetworkList(SystemCenter.PhoneHomeNic);
        }
        TextBoxLicenseKey.Text = ButtonBackBone.Controller.DaemonAccess.LicenseKey;
        LabelLicenseType.Text = ButtonBackBone.Controller.DaemonAccess.LicenseType;

        // The editor's Save stores its text under this name.
        BackBoneStartup.FileName = "StartupBackBone.bat";


    }

    void RefreshNetworkList(String SelectedNetzwerkkarte)
    {
        try
        {
            ListBoxNic.Items.Clear();
            NetworkInterface[] NetworkInterfaceCollection = NetworkInterface.GetAllNetworkInterfaces();
            foreach (NetworkInterface NetwotkCard in NetworkInterfaceCollection)
            {
                // OperationalStatus.Up becomes "Up" and, lowered, matches "up"; interfaces that
                // are down or testing are skipped.
                if (NetwotkCard.OperationalStatus.ToString().ToLower() == "up")
                {
                    foreach (UnicastIPAddressInformation UnicastIPAddress in NetwotkCard.GetIPProperties().UnicastAddresses)
                    {
                        if (UnicastIPAddress.Address.ToString() != "127.0.0.1" && (UnicastIPAddress.Address.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork || UnicastIPAddress.Address.AddressFamily == System.Net.Sockets.AddressFamily.InterNetworkV6))
                        {
                            ListItem NewItem = new ListItem();
                            // The selection and save handlers parse the address back out of this
                            // exact text format.
                            NewItem.Text = "(" + UnicastIPAddress.Address.ToString() + ") " + NetwotkCard.Name + " - " + NetwotkCard.Description;
                            if (NewItem.Text == SelectedNetzwerkkarte)
                            {
                                NewItem.Selected = true;
                            }
                            ListBoxNic.Items.Add(NewItem);
                        }
                    }
                }
            }
        }
        catch (Exception ex)
        {
            // A failure while enumerating ends the listing early and keeps the entries gathered so
            // far; the exception text goes into an error LogEntry.
            new LogEntry("SYSTEM_Info: error refreshing network cards: ".addBraces() + ex.ToString(),
                LogEntry.EntryType.ERROR,
                "UserControls.SYSTEM.InfoSystem_Info".addBraces(),
                "user interface".addLogParam(WebTool.IPBehindProxyServerString(this.Request)));
        }

        // FindByText returns null for text not in the list, which gives index -1 and no change;
        // the loop above has already marked any matching entry as selected.
        if (SelectedNetzwerkkarte != null)
        {
            int tIndex = ListBoxNic.Items.IndexOf(ListBoxNic.Items.FindByText(SelectedNetzwerkkarte));
            if (tIndex > 0)
                ListBoxNic.SelectedIndex = tIndex;
        }
        // Called directly so the address fields match the list right after it is rebuilt.
        ListBoxNic_OnSelectedIndexChanged(this, EventArgs.Empty);
    }

    /// <summary>
    /// Parses the address from the selected entry and finds the interface that holds it. If that
    /// interface has the stored phone-home adapter name, compared ignoring case, the handler fills
    /// the address fields from the stored settings and shows or hides the static-address rows.
    /// </summary>
    protected void ListBoxNic_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        try
        {
            // With nothing selected, SelectedItem is null, so the handler stops here and the
            // exception is logged.
            String NetzwerkkarteText = ListBoxNic.SelectedItem.Text;
            String[] Ausschnitt = NetzwerkkarteText.Split(' ');
            String Ip = Ausschnitt[0].Substring(1, Ausschnitt[0].Length - 2);

            NetworkInterface[] NetworkInterfaceCollection = NetworkInterface.GetAllNetworkInterfaces();
            foreach (NetworkInterface NetwotkCard in NetworkInterfaceCollection)
            {
                foreach (UnicastIPAddressInformation UnicastIPAddress in NetwotkCard.GetIPProperties().UnicastAddresses)
                {
                    if (UnicastIPAddress.Address.ToString() == Ip)
                    {
                        // Hier prüfen, ob die Subnet Maske und die Gateway Adresse ermittel werden soll
                        if (String.Compare(ButtonBackBone.DataManager.DaemonAccess.PhoneHomeNic.Name, NetwotkCard.Name, true) == 0)
                        {
                            // Read once, so the switch and the row visibility use the same value.
                            var autoObtain = ReallyAutoObtainIpAddress;

                            TextBoxIpAddress.Text = ButtonBackBone.DataManager.DaemonAccess.IpAddress;
                            TextBoxSubnet.Text = ButtonBackBone.DataManager.DaemonAccess.Subnet;
                            TextBoxGateway.Text = ButtonBackBone.DataManager.DaemonAccess.Gateway;
                            TextBoxDNS1.Text = ButtonBackBone.DataManager.DaemonAccess.DNS1;
                            TextBoxDNS2.Text = ButtonBackBone.DataManager.DaemonAccess.DNS2;

                            BoolDHCP.BoolValue = autoObtain;

                            if (autoObtain == true)
                            {
                                SubRow2.Visible = false;
                                SubRow3.Visible = false;
                                SubRow4.Visible = false;
                                SubRow5.Visible = false;
                                SubRow6.Visible = false;
                                SubRow7.Visible = false;
                            } else {
                                SubRow2.Visible = true;
                                SubRow3.Visible = true;
                                SubRow4.Visible = true;
                                SubRow5.Visible = true;
                                SubRow6.Visible = true;
                                SubRow7.Visible = true;
                            }
                        }
                    }
                }
            }
        }
        catch (Exception ex)
        {
            new LogEntry("SYSTEM_Info: error selecting network card: ".addBraces() + ex.ToString(),
                LogEntry.EntryType.ERROR,
                "UserControls.SYSTEM.InfoSystem_Info".addBraces(),
                "user interface".addLogParam(WebTool.IPBehindProxyServerString(this.Request)));
        }
    }

    /// <summary>
    /// Reads the address from the selected entry and stores either the DHCP flag or the static
    /// values from the form. It then pushes the result to the matching Windows adapters through WMI
    /// before rereading the settings.
    /// </summary>
    protected void ButtonSaveIpClicked(object sender, EventArgs e)
    {
        // Declared outside the try so the WMI step below can match adapters by this address.
        String Ip = null;
        try
        {
            String NetzwerkkarteText = ListBoxNic.SelectedItem.Text;
            // An empty entry text skips storing and leaves Ip null, but the WMI step still runs,
            // and with Ip null no adapter matches in the static branch.
            if (NetzwerkkarteText != "")
            {
                String[] Ausschnitt = NetzwerkkarteText.Split(' ');
                Ip = Ausschnitt[0].Substring(1, Ausschnitt[0].Length - 2);

                if (BoolDHCP.BoolValue == true)
                {
                    ReallyAutoObtainIpAddress = true;
                }
                else
                {
                    // The static values are stored before WMI is called, because enableStatic and
                    // the calls after it read them back from DaemonAccess.
                    ReallyAutoObtainIpAddress = false;

                    ButtonBackBone.DataManager.DaemonAccess.IpAddress = TextBoxIpAddress.Text;
                    ButtonBackBone.DataManager.DaemonAccess.Subnet = TextBoxSubnet.Text;
                    ButtonBackBone.DataManager.DaemonAccess.Gateway = TextBoxGateway.Text;
                    ButtonBackBone.DataManager.DaemonAccess.DNS1 = TextBoxDNS1.Text;
                    ButtonBackBone.DataManager.DaemonAccess.DNS2 = TextBoxDNS2.Text;
                }

                // Rebuilding with the same text keeps the saved entry selected.
                RefreshNetworkList(NetzwerkkarteText);
                ListBoxNic.SelectedValue = NetzwerkkarteText.ToString();
            }

        }
        catch (Exception ex)
        {
            new LogEntry("SYSTEM_Info: error writing network config: ".addBraces() + ex.ToString(),
                LogEntry.EntryType.ERROR,
                "UserControls.SYSTEM.InfoSystem_Info".addBraces(),
                "user interface".addLogParam(WebTool.IPBehindProxyServerString(this.Request)));

            // On failure the error key is shown and the method returns before any adapter is
            // touched.
            ErrorLabel.Text = "ERROR.NETWORK_CONFIG";

            return;
        }

        try
        {
            // Instances of Win32_NetworkAdapterConfiguration hold the settings of each adapter;
            // only those with IPEnabled true are changed.
            ManagementClass mo = new ManagementClass("Win32_NetworkAdapterConfiguration");
            ManagementObjectCollection moc = mo.GetInstances();
            foreach (ManagementObject mo1 in moc)
            {
                // Each IP-enabled adapter is logged and sent disableStatic first; a
                // ManagementException from that call is ignored so the loop goes on.
                if ((bool)mo1["IPEnabled"] == true)
                {
                    new LogEntry("Disable Network Card: ".addBraces() + mo1["Caption"].ToString(),
                        LogEntry.EntryType.ERROR,
                        "UserControls.SYSTEM.InfoSystem_Info".addBraces(),
                        "user interface".addLogParam(WebTool.IPBehindProxyServerString(this.Request)));

                    try
                    {
                        ManagementBaseObject objdic = mo1.InvokeMethod("disableStatic", null, null);
                    }
                    catch (ManagementException)
                    {
                        // Win32_NetworkAdapterConfiguration offers no such method; EnableDHCP/EnableStatic below replace the configuration
                    }
                }
            }

            // DHCP is enabled on every IP-enabled adapter, not only on the selected one.
            if (ReallyAutoObtainIpAddress == true)
            {
                foreach (ManagementObject mo1 in moc)
                {
                    if ((bool)mo1["IPEnabled"] == true)
                    {
                        new LogEntry("Enable DHCP, Network Card: ".addBraces() + mo1["Caption"].ToString(),
                            LogEntry.EntryType.ERROR,
                            "UserControls.SYSTEM.InfoSystem_Info".addBraces(),
                            "user interface".addLogParam(WebTool.IPBehindProxyServerString(this.Request)));

                        ManagementBaseObject objdic = mo1.InvokeMethod("EnableDHCP", null, null);
                    }
                }
            } else {
                foreach (ManagementObject mo1 in moc)
                {
                    // Static settings go only to adapters whose current address list contains the
                    // selected address; adapters with no IPAddress value are skipped before the
                    // cast.
                    if ((bool)mo1["IPEnabled"] == true && mo1["IPAddress"] != null && Array.IndexOf((String[])mo1["IPAddress"], Ip) >= 0)
                    {
                        new LogEntry("Enable Static IP, Network Card: ".addBraces() + mo1["Caption"].ToString(),
                            LogEntry.EntryType.ERROR,
                            "UserControls.SYSTEM.InfoSystem_Info".addBraces(),
                            "user interface".addLogParam(WebTool.IPBehindProxyServerString(this.Request)));

                        ManagementBaseObject objdic = mo1.InvokeMethod("enableStatic", new object[2] { 
                            new String[] { ButtonBackBone.DataManager.DaemonAccess.IpAddress },
                            new String[] { ButtonBackBone.DataManager.DaemonAccess.Subnet } });

                        // SetGateways takes the gateway list and a matching list of cost metrics,
                        // here a single metric of 2.
                        ManagementBaseObject objdic2 = mo1.InvokeMethod("SetGateways", new object[2] { 
                        new String[] { ButtonBackBone.DataManager.DaemonAccess.Gateway }, new UInt16[] { 2 } });

                        // Both DNS entries are sent as one ordered list, with DNS1 first.
                        ManagementBaseObject objdic3 = mo1.InvokeMethod("SetDNSServerSearchOrder", new object[1] { 
                        new String[] { ButtonBackBone.DataManager.DaemonAccess.DNS1, ButtonBackBone.DataManager.DaemonAccess.DNS2 } });
                    }
                }

            }
        }
        catch (Exception ex)
        {
            // A WMI failure shows the same error key and skips rereading the settings.
            new LogEntry("SYSTEM_Info: error writing network config: ".addBraces() + ex.ToString(),
                LogEntry.EntryType.ERROR,
                "UserControls.SYSTEM.InfoSystem_Info".addBraces(),
                "user interface".addLogParam(WebTool.IPBehindProxyServerString(this.Request)));

            ErrorLabel.Text = "ERROR.NETWORK_CONFIG";

            return;
        }


        // After the adapters change, the addresses are read again and the configuration is handed
        // to SystemCenter. The list is then rebuilt without a preset selection, and
        // ButtonBackBone_Click runs with the same arguments.
        ButtonBackBone.DataManager.DaemonAccess.ReadIPAddress();

        SystemCenter.Instance().SetConfig();

        RefreshNetworkList(null);

        ButtonBackBone_Click(sender, e);

    }

    /// <summary>
    /// Stores the entered key, asks the controller to check it, and then shows the license type it
    /// reports.
    /// </summary>
    protected void ButtonCheckLicenseClicked(object sender, EventArgs e)
    {

        ButtonBackBone.Controller.DaemonAccess.LicenseKey = TextBoxLicenseKey.Text;

        ButtonBackBone.Controller.DaemonAccess.CheckLicenseData();

        LabelLicenseType.Text = ButtonBackBone.Controller.DaemonAccess.LicenseType;

    }
}
