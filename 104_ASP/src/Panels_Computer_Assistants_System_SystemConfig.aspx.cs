/*
 * Code-behind for a system configuration page. It edits stored owner and location settings, shows
 * installed versions, the .NET runtime version and a serial number, and sets the local system
 * clock. It builds editable settings for each active network adapter, switches the video server
 * between two template layouts and can request a reboot. Every request runs Page_Load first: it
 * creates the settings accessor, fills the static fields on the first load only, and rebuilds the
 * adapter controls and video server state on every request. Button handlers then run and use the
 * accessors that Page_Load has set.
 */
using System;
using System.Collections;
using System.IO;
using System.Runtime.InteropServices;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public class Panels_Computer_Assistants_System_SystemConfig : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Name of the process control module folder. It is used both for the config.txt lookup under
    /// HouseBases and for the destination folders that the video server switch deletes and refills.
    /// </summary>
    private const string BaseModulName = "System.ProcessControl._Main.Applikation mit Ueberwachung";

    /// <summary>
    /// AltaVioStyleSheet-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;

    /// <summary>
    /// MainScriptManager-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.ScriptManager MainScriptManager;

    /// <summary>
    /// title-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl title;

    /// <summary>
    /// TextBoxOwner-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxOwner;

    /// <summary>
    /// TextBoxLocation-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxLocation;

    /// <summary>
    /// TextBoxLocCode-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxLocCode;

    /// <summary>
    /// TextBoxPosLongitude-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPosLongitude;

    /// <summary>
    /// TextBoxPosLatitude-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPosLatitude;

    /// <summary>
    /// PlaceHolderNetworkInterfaces-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderNetworkInterfaces;

    /// <summary>
    /// LiteralSystemVersion-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Literal LiteralSystemVersion;

    /// <summary>
    /// LiteralDotNetVersion-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Literal LiteralDotNetVersion;

    /// <summary>
    /// LiteralSerialNumber-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Literal LiteralSerialNumber;

    /// <summary>
    /// TextBoxSystemTimeHour-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxSystemTimeHour;

    /// <summary>
    /// TextBoxSystemTimeMinute-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxSystemTimeMinute;

    /// <summary>
    /// ButtonSetSystemTime-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonSetSystemTime;

    /// <summary>
    /// ButtonCheckLicense-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonCheckLicense;

    /// <summary>
    /// ButtonVideoServerNew-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonVideoServerNew;

    /// <summary>
    /// DivVideoServerNew-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivVideoServerNew;

    /// <summary>
    /// ButtonVideoServerOld-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonVideoServerOld;

    /// <summary>
    /// DivVideoServerOld-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivVideoServerOld;

    /// <summary>
    /// ButtonReboot-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Button ButtonReboot;

    /// <summary>
    /// ButtonSave-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonSave;

    /// <summary>
    /// content-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl content;

    /// <summary>
    /// UpdatePanel-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.UpdatePanel UpdatePanel;

    /// <summary>
    /// form-Steuerelement.
    /// </summary>
    /// <remarks>
    /// Automatisch generiertes Feld.
    /// Um dies zu ändern, verschieben Sie die Felddeklaration aus der Designerdatei in eine Code-Behind-Datei.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlForm form;


    /// <summary>
    /// Ruft das profilspezifische Anwendungsobjekt ab.
    /// </summary>
    protected new global::System.Web.Profile.DefaultProfile Profile
    {
        // Casts the request's profile to the default profile type so the page exposes it with that
        // static type.
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        get
        {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }

    /// <summary>
    /// Ruft die Anwendungsinstanz im Anwendungspool für die aktuelle HttpContext ab.
    /// </summary>
    protected new ASP.global_asax ApplicationInstance
    {
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        get
        {
            // Casts the context's application object to the site's global application class so its
            // members can be used without a cast.
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }

    /// <summary>
    /// Accessor for the general settings store. Page_Load creates it on every request, so
    /// LoadControlContent and ButtonSaveClicked can rely on it being set.
    /// </summary>
    private InterfacesAndClasses.HouseBaseAccess hbaGeneralSettings;
    /// <summary>
    /// Accessor for the video server settings. LoadVideoServerConfig sets it on every request, and
    /// both switch handlers fetch it again after replacing folders.
    /// </summary>
    private InterfacesAndClasses.HouseBaseAccess hbaVideoServer;

    /// <summary>
    /// SetLastError is true so that Marshal.GetLastWin32Error returns this call's error code when
    /// the call returns false.
    /// </summary>
    [DllImport("kernel32", EntryPoint = "GetLocalTime", SetLastError = true)]
    private static extern bool GetLocalTime(out SystemTime systemTime);

    /// <summary>
    /// Like GetLocalTime, it sets the last error so SetSystemTimeClicked can report why the clock
    /// was not changed.
    /// </summary>
    [DllImport("kernel32", EntryPoint = "SetLocalTime", SetLastError = true)]
    private static extern bool SetLocalTime(ref SystemTime systemTime);

    /// <summary>
    /// Mirrors the Win32 SYSTEMTIME layout as eight 16-bit fields. The field order must stay as it
    /// is, because the struct is marshaled by position to GetLocalTime and SetLocalTime.
    /// </summary>
    private struct SystemTime
    {
        internal short Year;
        internal short Month;
        internal short DayOfWeek;
        internal short Day;
        internal short Hour;
        internal short Minute;
        internal short Second;
        internal short Milliseconds;
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void Page_Load(object sender, EventArgs e)
    {
        // The "unscan" right is checked before any settings are read or any controls are built.
        SecurityHelper.CheckRight("unscan");
        Visi2Helper.SetLastAccessed(Page,Session);
        // A new accessor is created on each request because page instances do not survive between
        // requests.
        hbaGeneralSettings = new InterfacesAndClasses.HouseBaseAccess(Visi2Helper.HouseBasePath);
        // Static fields are filled only on the first load. On a postback a reload would overwrite
        // what the user typed before the Save handler reads it.
        if (!IsPostBack)
        {
            LoadControlContent();
        }
        // The adapter and video server controls are created in code, so they are rebuilt on every
        // request, postbacks included. ASP.NET can only restore their posted values and raise
        // their SelectedIndexChanged and Click events if controls with the same IDs exist again.
        LoadNetworkInterfaces();
        LoadVideoServerConfig();
        // Registered on every request so the client layout script also runs after partial
        // postbacks from the UpdatePanel.
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "whatEver", "contentTableViewAdjust();", true);
    }

    #region view load functions

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void LoadControlContent()
    {
        // Without the "change" right the Save button is only hidden on the client.
        // ButtonSaveClicked checks the right again on the server.
        if (!SecurityHelper.HasRight("change"))
        {
            ButtonSave.GetImageButton().Attributes["style"] = "display: none";
        }
        // Pressing Enter in any form field submits through the Save image button.
        form.DefaultButton = ButtonSave.GetImageButton().UniqueID;

        // Each field reads the same key that ButtonSaveClicked writes, and falls back to an empty
        // string when the key is missing.
        TextBoxOwner.Text = hbaGeneralSettings.ReadText("Owner",string.Empty);
        TextBoxLocation.Text = hbaGeneralSettings.ReadText("LocationName",string.Empty);
        TextBoxLocCode.Text = hbaGeneralSettings.ReadText("LocationCode",string.Empty);
        TextBoxPosLongitude.Text = hbaGeneralSettings.ReadText("LocationLong",string.Empty);
        TextBoxPosLatitude.Text = hbaGeneralSettings.ReadText("LocationLat",string.Empty);

        LoadInstalledVisi2System();
        LiteralDotNetVersion.Text = Environment.Version.ToString();
        LiteralSerialNumber.Text = new InterfacesAndClasses.CPPS().GetSerialNr().ToString();

        // Shows the server's current hour and minute, for example 9 and 5 for 09:05, without
        // leading zeros.
        TextBoxSystemTimeHour.Text = DateTime.Now.Hour.ToString();
        TextBoxSystemTimeMinute.Text = DateTime.Now.Minute.ToString();
    }

    /// <summary>
    /// Builds the version text. It collects the contents of version.txt from each subfolder of the
    /// installation's ProcessControl folder, keyed by folder name, and adds config.txt from the
    /// module folder under the key "VideoServer". If nothing is found, the stored
    /// InstalledVisi2Version setting is shown. Hashtable.Add throws on a repeated key, so a
    /// ProcessControl subfolder named "VideoServer" plus an existing config.txt ends in the catch
    /// block.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void LoadInstalledVisi2System()
    {
        try
        {
            Hashtable SystemsAndVersions = new Hashtable();
            if (Directory.Exists(@"C:\AltaVioStartInstallation\"))
            {
                if (Directory.Exists(Path.Combine(@"C:\AltaVioStartInstallation\", "ProcessControl")))
                {
                    foreach (string d in Directory.GetDirectories(Path.Combine(@"C:\AltaVioStartInstallation\", "ProcessControl")))
                    {
                        string VersionFileName = Path.Combine(d, "version.txt");
                        if (File.Exists(VersionFileName))
                        {
                            string Version = File.ReadAllText(VersionFileName);
                            SystemsAndVersions.Add(Path.GetFileName(d), Version);
                        }
                    }
                }
                // The module folder is checked only when the installation root exists. Without
                // that root the stored version setting is always used.
                string VideoServerDir = Path.Combine(HttpRuntime.AppDomainAppPath, "HouseBases", BaseModulName);
                if (Directory.Exists(VideoServerDir))
                {
                    string ConfigFile = Path.Combine(VideoServerDir, "config.txt");
                    if (File.Exists(ConfigFile))
                    {
                        SystemsAndVersions.Add("VideoServer", File.ReadAllText(ConfigFile));
                    }
                }
            }
            if (SystemsAndVersions.Count == 0)
            {
                LiteralSystemVersion.Text = hbaGeneralSettings.ReadText("InstalledVisi2Version",string.Empty);
            }
            else
            {
                // The first non-empty value becomes the reference, and any other value marks the
                // versions as different. For example, values "2.1" and "2.1" give one shared
                // version, while "2.1" and "2.2" mark them as different. Hashtable order is not
                // defined, so which entry is the reference varies.
                bool FoundDifferentVersions = false;
                string tpVersions = string.Empty;
                foreach (DictionaryEntry entry in SystemsAndVersions)
                {
                    if (string.IsNullOrEmpty(tpVersions))
                    {
                        tpVersions = (string)entry.Value;
                    }
                    if ((string)entry.Value != tpVersions)
                    {
                        FoundDifferentVersions = true;
                    }
                }
                // With one shared version, the first entry's value is shown alone. Otherwise every
                // entry is appended as "value (name)<br />", for example "2.1 (Alpha)<br />2.2
                // (Beta)<br />".
                foreach (DictionaryEntry entry in SystemsAndVersions)
                {
                    if (!FoundDifferentVersions)
                    {
                        LiteralSystemVersion.Text = (string)entry.Value;
                        break;
                    }
                    else
                    {
                        LiteralSystemVersion.Text += (string)entry.Value + " (" + entry.Key + ")<br />";
                    }
                }
            }
        }
        catch (Exception ex)
        {
            // Any file system or parsing error replaces the version text with the exception
            // message instead of failing the page.
            LiteralSystemVersion.Text = "Fehler: " + ex.Message;
        }
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void LoadNetworkInterfaces()
    {
        // One table row is added to the placeholder for each adapter that
        // GetActiveNetworkInterfaces returns. If that call or building a row throws, a single
        // error row carrying the exception text is added after any rows that were already built.
        try
        {
            foreach (InterfacesAndClasses2.NetworkHelper.NetworkInterface networkInterface in InterfacesAndClasses2.NetworkHelper.GetActiveNetworkInterfaces())
            {
                CreateInterfaceControl(networkInterface);
            }
        }
        catch (Exception ex)
        {
            HtmlTableRow tr = new HtmlTableRow();
            PlaceHolderNetworkInterfaces.Controls.Add(tr);
            HtmlTableCell td = new HtmlTableCell();
            tr.Controls.Add(td);
            td.InnerHtml = "Fehler: ";

            HtmlTableCell tpCell = new HtmlTableCell();
            tr.Controls.Add(tpCell);
            tpCell.Attributes["style"] += "text-align: right";
            tpCell.InnerText = "Bitte wenden Sie sich an Ihren Systemadministrator." + ex;
        }
    }

    /// <summary>
    /// Builds one outer row per adapter. The left cell holds the name and description, and the
    /// right cell holds a nested table with the DHCP choice and five address text boxes. Every
    /// control ID is a fixed prefix plus the adapter's InternalId, for example "ipAddress_3".
    /// dhcpActiveListBoxSelectedChanged and ButtonUpdateInterfaceSettingsClicked depend on these
    /// prefixes to find the controls again, so the prefixes must stay the same in all three places.
    /// </summary>
    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void CreateInterfaceControl(InterfacesAndClasses2.NetworkHelper.NetworkInterface networkInterface)
    {
        HtmlTableRow tr = new HtmlTableRow();
        PlaceHolderNetworkInterfaces.Controls.Add(tr);
        HtmlTableCell td = new HtmlTableCell();
        tr.Controls.Add(td);
        td.InnerHtml = "Adapter : " + networkInterface.Name + "<br />" +
                       "Beschreibung : " + networkInterface.Description;

        HtmlTableCell td2 = new HtmlTableCell();
        tr.Controls.Add(td2);
        HtmlTable interfaceTable = new HtmlTable();
        td2.Controls.Add(interfaceTable);
        interfaceTable.Attributes["style"] += "text-align: right";
            
        tr = new HtmlTableRow();
        interfaceTable.Controls.Add(tr);
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        td.Attributes["style"] += "vertical-align: middle";
        td.InnerText  = "DHCP: ";
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        // Index 0 means DHCP and index 1 means static. Both event handlers rely on this order of
        // the two items.
        ListBox dhcpActiveListBox = new ListBox();
        dhcpActiveListBox.ID = "dhcpActive_" + networkInterface.InternalId;
        dhcpActiveListBox.SelectedIndexChanged += dhcpActiveListBoxSelectedChanged;
        // AutoPostBack makes each change post back at once, so the address fields can be switched
        // on or off on the server.
        dhcpActiveListBox.AutoPostBack = true;
        dhcpActiveListBox.SelectionMode = ListSelectionMode.Single;
        dhcpActiveListBox.Rows = 1;
        td.Controls.Add(dhcpActiveListBox);
        dhcpActiveListBox.Items.Clear();
        dhcpActiveListBox.Items.Add(new ListItem("dynamisch (DHCP)"));
        dhcpActiveListBox.Items.Add(new ListItem("statisch"));
        dhcpActiveListBox.SelectedIndex = (networkInterface.DhcpEnabled ? 0 : 1);

        tr = new HtmlTableRow();
        interfaceTable.Controls.Add(tr);
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        td.Attributes["style"] += "text-align: right";
        td.InnerText = "IP-Adresse: ";
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        TextBox ipAddress = new TextBox();
        td.Controls.Add(ipAddress);
        ipAddress.ID = "ipAddress_" + networkInterface.InternalId;
        ipAddress.Attributes["style"] = "text-align: left; width: 146px";
        ipAddress.Text = networkInterface.IPAddress;
        // Address fields can be edited only for static adapters. The same rule is applied again
        // when the DHCP choice changes.
        ipAddress.Enabled = !networkInterface.DhcpEnabled;

        tr = new HtmlTableRow();
        interfaceTable.Controls.Add(tr);
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        td.InnerText = "Netzmaske: ";
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        TextBox subnetMask = new TextBox();
        td.Controls.Add(subnetMask);
        subnetMask.ID = "subnetMask_" + networkInterface.InternalId;
        subnetMask.Attributes["style"] = "text-align: left; width: 146px";
        subnetMask.Text = networkInterface.SubnetMask;
        subnetMask.Enabled = !networkInterface.DhcpEnabled;

        tr = new HtmlTableRow();
        interfaceTable.Controls.Add(tr);
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        td.InnerText = "Gateway: ";
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        TextBox gateway = new TextBox();
        td.Controls.Add(gateway);
        gateway.ID = "gateway_" + networkInterface.InternalId;
        gateway.Attributes["style"] = "text-align: left; width: 146px";
        gateway.Text = networkInterface.Gateway;
        gateway.Enabled = !networkInterface.DhcpEnabled;

        tr = new HtmlTableRow();
        interfaceTable.Controls.Add(tr);
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        td.InnerText = "DNS 1: ";
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        TextBox dns1 = new TextBox();
        td.Controls.Add(dns1);
        dns1.ID = "dns1_" + networkInterface.InternalId;
        dns1.Attributes["style"] = "text-align: left; width: 146px";
        dns1.Text = networkInterface.Dns1;
        dns1.Enabled = !networkInterface.DhcpEnabled;

        tr = new HtmlTableRow();
        interfaceTable.Controls.Add(tr);
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        td.InnerText = "DNS 2: ";
        td = new HtmlTableCell();
        tr.Controls.Add(td);
        TextBox dns2 = new TextBox();
        td.Controls.Add(dns2);
        dns2.ID = "dns2_" + networkInterface.InternalId;
        dns2.Attributes["style"] = "text-align: left; width: 146px";
        dns2.Text = networkInterface.Dns2;
        dns2.Enabled = !networkInterface.DhcpEnabled;

        // The update button is added only for users with the "net" right. Its handler checks that
        // right again on the server.
        if (SecurityHelper.HasRight("net"))
        {
            HtmlGenericControl span = new HtmlGenericControl("SPAN");
            td2.Controls.Add(span);
            span.Attributes["style"] += "text-align: right";
            // The button ID uses the "updateButton_" prefix, which
            // ButtonUpdateInterfaceSettingsClicked strips to get the adapter id back.
            span.Controls.Add(LoadInterfaceButton("updateButton_" + networkInterface.InternalId));
        }
    }

    #endregion view load functions

    #region view events

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void dhcpActiveListBoxSelectedChanged(object sender, EventArgs e)
    {
        ListBox currentActiveListBox = (ListBox)sender;
        string tpId = currentActiveListBox.ID.Substring("dhcpActive_".Length);
        TextBox tpIPAddress = (TextBox)PlaceHolderNetworkInterfaces.FindControl("ipAddress_" + tpId);
        tpIPAddress.Enabled = (currentActiveListBox.SelectedIndex == 1);
        TextBox tpSubnetMask = (TextBox)PlaceHolderNetworkInterfaces.FindControl("subnetMask_" + tpId);
        tpSubnetMask.Enabled = (currentActiveListBox.SelectedIndex == 1);
        TextBox tpGateway = (TextBox)PlaceHolderNetworkInterfaces.FindControl("gateway_" + tpId);
        tpGateway.Enabled = (currentActiveListBox.SelectedIndex == 1);
        TextBox tpDns1 = (TextBox)PlaceHolderNetworkInterfaces.FindControl("dns1_" + tpId);
        tpDns1.Enabled = (currentActiveListBox.SelectedIndex == 1);
        TextBox tpDns2 = (TextBox)PlaceHolderNetworkInterfaces.FindControl("dns2_" + tpId);
        tpDns2.Enabled = (currentActiveListBox.SelectedIndex == 1);
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private UserControls_Button LoadInterfaceButton(string id)
    {
        UserControls_Button button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        button.ID = id;
        button.Width = 70;
        button.Height = 25;
        button.Text = "Ändern";
        button.Color = ColorButtonSystemEnum.grey;
        button.TextSize = TextSizeButtonSystemEnum.normal;
        // The browser asks for confirmation first. Cancelling the dialog stops the postback, so no
        // adapter change is sent.
        button.OnClientClick = "return confirm('Netzwerk- und/oder IP-Einstellungen wirklich ändern?');";
        button.Click += ButtonUpdateInterfaceSettingsClicked;
        button.Tooltip = "<table style='font-family: Verdana; font-size: 10px; text-align: left'>" +
                            "<tr>" +
                                "<td style='width: 170px; font-weight: bold'>Button betätigen um folgende Konfiguration zu setzen:</td>" +
                            "</tr>" +
                            "<tr>" +
                                "<td style='width: 170px; font-weight: bold'>&nbsp;</td>" +
                            "</tr>" +
                            "<tr>" +
                                "<td style='width: 170px; font-weight: bold'>Netzadapter hat dynamische IP-Adresse (DHCP):</td>" +
                            "</tr>" +
                            "<tr>" +
                                "<td style='width: 170px; padding-left: 20px;'><img src='Images/bullet.gif' />Auswahlliste muss auf 'dynamisch (DHCP)' stehen</td>" +
                            "</tr>" +
                            "<tr>" +
                                "<td style='width: 170px; font-weight: bold'>&nbsp;</td>" +
                            "</tr>" +
                            "<tr>" +
                                "<td style='width: 170px; font-weight: bold'>Statisch zugewiesene IP-Adresse:</td>" +
                            "</tr>" +
                            "<tr>" +
                                "<td style='width: 170px; padding-left: 20px;'><img src='Images/bullet.gif' />Auswahlliste muss auf 'statisch' stehen</td>" +
                            "</tr>" +
                            "<tr>" +
                                "<td style='width: 170px; padding-left: 20px;'><img src='Images/bullet.gif' />IP-Adresse im Format (xxx.xxx.xxx.xxx), also zum Beispiel (172.18.1.1)</td>" +
                            "</tr>" +
                            "<tr>" +
                                "<td style='width: 170px; padding-left: 20px;'><img src='Images/bullet.gif' />Netzmaske im Format (xxx.xxx.xxx.xxx), also zum Beispiel (255.255.255.0)</td>" +
                            "</tr>" +
                            "<tr>" +
                                "<td style='width: 170px; padding-left: 20px;'><img src='Images/bullet.gif' />Gateway-Adresse im Format (xxx.xxx.xxx.xxx), also zum Beispiel (172.18.1.254)</td>" +
                            "</tr>" +
                            "<tr>" +
                                "<td style='width: 170px; padding-left: 20px;'><img src='Images/bullet.gif' />DNS-1-Adresse im Format (xxx.xxx.xxx.xxx), also zum Beispiel (172.18.1.222)</td>" +
                            "</tr>" +
                            "<tr>" +
                                "<td style='width: 170px; padding-left: 20px;'><img src='Images/bullet.gif' />DNS-2-Adresse im Format (xxx.xxx.xxx.xxx), also zum Beispiel (172.18.1.223) oder wenn nur ein DNS-Server zur Verfügung steht einfach das freie Feld frei lassen</td>" +
                            "</tr>" +
                        "</table>";
        return button;
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void ButtonUpdateInterfaceSettingsClicked(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("net");
        // The adapter id is taken from the ID of the sender's parent control, after removing the
        // "updateButton_" prefix added in CreateInterfaceControl.
        string tpId = ((Control)sender).Parent.ID.Substring("updateButton_".Length);
        foreach (InterfacesAndClasses2.NetworkHelper.NetworkInterface networkInterface in InterfacesAndClasses2.NetworkHelper.GetActiveNetworkInterfaces())
        {
            if (networkInterface.InternalId == tpId)
            {
                // DHCP is on when the first list item is selected, matching the item order built
                // in CreateInterfaceControl.
                networkInterface.DhcpEnabled = ((ListBox)PlaceHolderNetworkInterfaces.FindControl("dhcpActive_" + tpId)).SelectedIndex == 0;
                networkInterface.IPAddress = ((TextBox)PlaceHolderNetworkInterfaces.FindControl("ipAddress_" + tpId)).Text;
                networkInterface.SubnetMask = ((TextBox)PlaceHolderNetworkInterfaces.FindControl("subnetMask_" + tpId)).Text;
                networkInterface.Gateway = ((TextBox)PlaceHolderNetworkInterfaces.FindControl("gateway_" + tpId)).Text;
                networkInterface.Dns1 = ((TextBox)PlaceHolderNetworkInterfaces.FindControl("dns1_" + tpId)).Text;
                networkInterface.Dns2 = ((TextBox)PlaceHolderNetworkInterfaces.FindControl("dns2_" + tpId)).Text;
                string tpMessage = InterfacesAndClasses2.NetworkHelper.UpdateNetworkAdapter(networkInterface);
                // The placeholder is cleared before rebuilding, so the rows show the adapter state
                // after the update and are not added twice.
                PlaceHolderNetworkInterfaces.Controls.Clear();
                LoadNetworkInterfaces();
                // The text returned by UpdateNetworkAdapter is shown to the user in a browser
                // alert.
                ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "alert('"+ tpMessage + "');", true);
            }
        }
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        // Users without the "change" right get a silent no-op, since the button is only hidden on
        // the client for them.
        if (!SecurityHelper.HasRight("change"))
        {
            return;
        }
        // Writes the same five keys that LoadControlContent reads.
        hbaGeneralSettings.WriteText("Owner", TextBoxOwner.Text);
        hbaGeneralSettings.WriteText("LocationName", TextBoxLocation.Text);
        hbaGeneralSettings.WriteText("LocationCode", TextBoxLocCode.Text);
        hbaGeneralSettings.WriteText("LocationLong", TextBoxPosLongitude.Text);
        hbaGeneralSettings.WriteText("LocationLat", TextBoxPosLatitude.Text);
        // Navigates the browser to the main frame with this page named in the query. The page then
        // loads without a postback, and LoadControlContent reads back the values just saved.
        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, @"document.location.href = '" + Page.ResolveUrl(@"~/MainFrame.aspx?Self=Panels_Computer_Assistants_System_SystemConfig.aspx") + "';", true);
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonCheckLicenseClicked(object sender, EventArgs e)
    {
        // The application entry is cleared before the call, so YesOrNo does not see a value stored
        // under that key earlier.
        Application["LB1"] = null;
        CPPS.YesOrNo(Application);
        // The success alert is shown whenever YesOrNo returns without throwing.
        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, @"alert('Lizenz gültig.');", true);
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void SetSystemTimeClicked(object sender, EventArgs e)
    {
        string tpMessage = string.Empty;
        SystemTime systemTime;

        if (GetLocalTime(out systemTime))
        {
            // TryParse writes 0 into the field when it fails. The "&=" still runs the second
            // parse, and timeParsed is false if either one failed. Values such as 25 parse here,
            // and rejecting them is left to SetLocalTime, which leads to the error-code branch.
            bool timeParsed = short.TryParse(TextBoxSystemTimeHour.Text, out systemTime.Hour);
            timeParsed &= short.TryParse(TextBoxSystemTimeMinute.Text, out systemTime.Minute);
            systemTime.Second = 0;
            systemTime.Milliseconds = 0;
            if (!timeParsed)
            {
                tpMessage = "Ungültige Uhrzeit.";
            }
            else if (SetLocalTime(ref systemTime))
            {
                tpMessage = "Zeit wurde erfolgreich geändert.";
            }
            else
            {
                int lastWin32Error = Marshal.GetLastWin32Error();
                // 1314 is the Win32 code for a privilege the process does not hold, so it gets its
                // own message. Every other code is shown as a number.
                if (lastWin32Error == 1314)
                {
                    tpMessage = "Berechtigung zur Änderung der Systemzeit fehlt.";
                }
                else
                {
                    tpMessage = string.Format("Fehler beim Setzen der Zeit im Betriebssystem. Fehlercode '{0}'.", lastWin32Error);
                }
            }
        }
        else
        {
            tpMessage = string.Format("Fehler beim Holen der Zeit vom Betriebssystem. Fehlercode '{0}'.", Marshal.GetLastWin32Error());
        }

        // The fields are refreshed from the clock whether or not the time was set, so they show
        // the time actually in effect.
        TextBoxSystemTimeHour.Text = DateTime.Now.Hour.ToString();
        TextBoxSystemTimeMinute.Text = DateTime.Now.Minute.ToString();

        // Single quotes in the message are escaped so they do not end the JavaScript string
        // literal.
        ScriptManager.RegisterStartupScript(this, GetType(), "alert", @"alert(""Systemzeit setzen\n\n"" + '" + tpMessage.Replace("'", "\\'") + "');", true);
    }

    #endregion view events

    #region Video Server

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void LoadVideoServerConfig()
    {
        hbaVideoServer = Visi2Helper.GetProcessControlVideoServerHba();
        LoadContent();
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void LoadContent()
    {
        // A case-insensitive match on the stored entry name shows one switch option. "status-bars"
        // shows the new-layout option and "fragmented" shows the old one. Any other name hides
        // both.
        DivVideoServerNew.Visible = (hbaVideoServer.EntryName.ToLower() == "status-bars");
        DivVideoServerOld.Visible = (hbaVideoServer.EntryName.ToLower() == "fragmented");
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonVideoServerNew_Click(object sender, EventArgs e)
    {
        string tpTemplateFolder = Path.Combine(Visi2Helper.TemplatePath, "New_StatusBars");
        string tpOldDestFolder = Path.Combine(Visi2Helper.HouseBasePath, "Status", "ByStatus", "Produktion", BaseModulName);
        string tpDestFolder = Path.Combine(Visi2Helper.HouseBasePath, "Status", "Produktion", BaseModulName);
        // The shutdown request is written before any folders are deleted, and the pause gives the
        // server time to react before its files are removed.
        hbaVideoServer.WriteText("ShutdownServer", "Yes");
        System.Threading.Thread.Sleep(1500);
        if (Directory.Exists(tpDestFolder))
        {
            Directory.Delete(tpDestFolder, true);
        }
        if (Directory.Exists(tpOldDestFolder))
        {
            Directory.Delete(tpOldDestFolder, true);
        }
        if (Directory.Exists(tpTemplateFolder))
        {
            Visi2Helper.CopyFolder(tpTemplateFolder, tpDestFolder);
        }
        // The accessor is fetched again after the folders have been replaced, before the new
        // entries are written.
        hbaVideoServer = Visi2Helper.GetProcessControlVideoServerHba();
        hbaVideoServer.WriteText("Entries.Fragmented.EntryName", "New_StatusBars");
        hbaVideoServer.WriteText(@"Entries.New_StatusBars.EntryName", "New_StatusBars");
        hbaVideoServer.WriteText(@"Entries.New_StatusBars.ConfigFile", @"Status\Produktion\" + BaseModulName + @"\Plugins\Data\MainConfig.txt");
        hbaVideoServer.WriteText(@"Entries.New_StatusBars.PluginPath", @"Status\Produktion\" + BaseModulName + @"\Plugins\");
        hbaVideoServer.WriteText(@"Entries.New_StatusBars.SkinPath", @"Status\Produktion\" + BaseModulName + @"\Plugins\Skins\");
        LoadContent();
        // After the alert is dismissed, the script clicks ButtonReboot on the client, which posts
        // back to ButtonReboot_OnClick.
        string tpScript = @"alert(""Die Neuinstallation wurde abgeschlossen.\n\n"" + 
            ""Bitte starten Sie die Anlage neu.\n\n"" + 
            ""Klicken Sie auf OK um mit dem Neustart der Anlage fortzufahren.Solte Sie auf abbrechen klicken,\n"" +
            ""muss der Neustart separat unter System konfigurieren -> Anlage neu starten durchgeführt werden."");
            document.getElementById(""" + ButtonReboot.ClientID + @""").click();";
        ScriptManager.RegisterStartupScript(Page, GetType(), "alert", tpScript, true);
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonVideoServerOld_Click(object sender, EventArgs e)
    {
        string tpTemplateFolder = Path.Combine(Visi2Helper.TemplatePath, "F_StatusBars");
        string tpOldDestFolder = Path.Combine(Visi2Helper.HouseBasePath, "Status", "ByStatus", "Produktion", BaseModulName);
        string tpDestFolder = Path.Combine(Visi2Helper.HouseBasePath, "Status", "Produktion", BaseModulName);
        hbaVideoServer.WriteText("ShutdownServer", "Yes");
        System.Threading.Thread.Sleep(1500);
        if (Directory.Exists(tpDestFolder))
        {
            Directory.Delete(tpDestFolder, true);
        }
        if (Directory.Exists(tpOldDestFolder))
        {
            Directory.Delete(tpOldDestFolder, true);
        }
        if (Directory.Exists(tpTemplateFolder))
        {
            Visi2Helper.CopyFolder(tpTemplateFolder, tpOldDestFolder);
        }
        hbaVideoServer = Visi2Helper.GetProcessControlVideoServerHba();
        hbaVideoServer.WriteText("Entries.Fragmented.EntryName", "F_StatusBars");
        hbaVideoServer.WriteText(@"Entries.F_StatusBars.EntryName", "F_StatusBars");
        // These paths must match the folder used by the copy step above, or the server would look
        // for plugins where none were copied.
        hbaVideoServer.WriteText(@"Entries.F_StatusBars.ConfigFile", @"Status\ByStatus\Produktion\" + BaseModulName + @"\Plugins\Data\MainConfig.txt");
        hbaVideoServer.WriteText(@"Entries.F_StatusBars.PluginPath", @"Status\ByStatus\Produktion\" + BaseModulName + @"\Plugins\");
        hbaVideoServer.WriteText(@"Entries.F_StatusBars.SkinPath", @"Status\ByStatus\Produktion\" + BaseModulName + @"\Plugins\Skins\");
        LoadContent();
        string tpScript = @"alert(""Die Neuinstallation wurde abgeschlossen.\n\n"" + 
            ""Bitte starten Sie die Anlage neu.\n\n"" + 
            ""Klicken Sie auf OK um mit dem Neustart der Anlage fortzufahren.Solte Sie auf abbrechen klicken,\n"" +
            ""muss der Neustart separat unter System konfigurieren -> Anlage neu starten durchgeführt werden."");
            document.getElementById(""" + ButtonReboot.ClientID + @""").click();";
        ScriptManager.RegisterStartupScript(Page, GetType(), "alert", tpScript, true);
    }

    [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected void ButtonReboot_OnClick(object sender, EventArgs e)
    {
        InterfacesAndClasses.HouseBaseAccess hbaRebootPc = Visi2Helper.GetProcessControlHba("garlaVik Bausteinbibliotheken");
        hbaRebootPc.WriteText("Scada.RebootPc.Write", "Yes");
        ScriptManager.RegisterStartupScript(Page, GetType(), "alert", @"alert(""Die Anlage wird neu gestartet"");", true);
    }

    #endregion Video Server

}
