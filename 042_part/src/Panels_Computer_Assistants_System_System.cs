/*
 * Serves a configuration page for a system's owner details, map position, e-mail, debug logging,
 * license key, network adapter settings and a startup program text. On first load, Page_Load
 * builds a fresh HBRoot, fills the controls from it through InitData and InitNetwork, and reads
 * the startup program; Page_PreRender then tells the client map script where to start. The master
 * page's save event copies the edited fields back into HBRoot, unless the static SetLatLong web
 * method has set a session flag saying a map click already stored the position. Separate buttons
 * save the license key and push adapter settings, and cloud mode hides the info, network and
 * program sections and the debug row.
 */
using System;
using System.Collections;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Web.Profile;
using System.Web.Services;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Systems;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using Newtonsoft.Json.Linq;

using GlobalParameters = HouseBaseData.GlobalParameters;

public class Panels_Computer_Assistants_System_System : Visi2PageBase, IRequiresSessionState
{
    protected const string GOOGLEAPIKEY = "YOUR_GOOGLE_MAPS_API_KEY";

    protected TextBox SystenNameTextBox;
    protected TextBox TextBoxEmail;
    protected TextBox SystemAddressTextBox;
    protected TextBox SystenPostalCodeTextBox;
    protected TextBox TextBoxPosLongitude;
    protected TextBox TextBoxPosLatitude;
    protected ASP.usercontrols_config_boolcontrol_ascx BoolLogDebugInfo;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowLogDebugInfo;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabGeneralSettings;
    protected ListBox ListBoxNic;
    protected ASP.usercontrols_config_boolcontrol_ascx BoolDHCP;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx SubRow1;
    protected TextBox TextBoxIpAddress;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx SubRow2;
    protected TextBox TextBoxSubnet;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx SubRow3;
    protected TextBox TextBoxGateway;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx SubRow4;
    protected TextBox TextBoxDNS1;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx SubRow5;
    protected TextBox TextBoxDNS2;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx SubRow6;
    protected ASP.usercontrols_button_ascx SaveIPSettings;
    protected ASP.usercontrols_config_configsubrowcontrol_ascx SubRow7;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPhoneHomeNic;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabNetwork;
    protected Label LabelVisi;
    protected Panel VersionContainer;
    protected Label LabelDotNetVersion;
    protected Label LabelSerial;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSerial;
    protected Label LabelHardwareFingerprint;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowHardwareFingerprint;
    protected TextBox TextBoxLicenseKey;
    protected Label LabelLicenseType;
    protected ASP.usercontrols_button_ascx ButtonCheckLicense;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabInfo;
    protected ASP.usercontrols_config_prgeditcontrol_ascx BackBoneStartup;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigPrg;

    protected DefaultProfile Profile
    {
        get { return (DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    /// <summary>
    /// Hides the base Master with the concrete master page type, so Page_Load can subscribe to its
    /// SaveClicked event.
    /// </summary>
    public new ASP.masterpages_config_master Master
    {
        get { return (ASP.masterpages_config_master)base.Master; }
    }

    /// <summary>
    /// Created anew on every request in Page_Load, which runs before postback event handlers, so
    /// the save and button handlers can rely on it being set.
    /// </summary>
    public HBRoot Root { get; set; }
    public InterfacesAndClasses2.NetworkHelper NetworkHelper { get; set; }

    /// <summary>
    /// Runs on every request; the save handler is attached each time because event subscriptions do
    /// not survive between requests.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("System_Show");
        Visi2Helper.SetLastAccessed(Page, Session);
        Root = new HBRoot();
        Master.SaveClicked += Master_SaveClicked;
        var sm = ScriptManager.GetCurrent(Page);
        // Script references are registered only when the page has a ScriptManager, and each is
        // added only if the collection does not already contain it.
        if (sm != null)
        {
            var sr = new ScriptReference("https://maps.googleapis.com/maps/api/js?v=3&key=" + GOOGLEAPIKEY +
                                         "&liberies=geometry");
            if (!sm.Scripts.Contains(sr))
                sm.Scripts.Add(sr);

            sr = new ScriptReference("~/scripts/altavio-system.js?rev16382");
            if (!sm.Scripts.Contains(sr))
                sm.Scripts.Add(sr);
        }

        // The startup program path is set only outside the cloud; in the cloud it stays unset and
        // the program tab is hidden, which is what keeps the save handler away from the file.
        if (!CloudDataStoreHelper.IsCloud)
        {
            BackBoneStartup.Filename = Path.Combine(Root.HouseBasePath, "System", "PrgStartup.txt");
        }
        else
        {
            ConfigPrg.Visible = false; //hide prg settings, not available in the cloud
        }

        // Controls are filled only on the first request, so on a postback the values typed by the
        // user are not overwritten before the save handler reads them.
        if (!IsPostBack)
        {
            InitData();
            InitNetwork();
            if (!string.IsNullOrEmpty(BackBoneStartup.Filename))
            {
                var f = Path.GetFileNameWithoutExtension(BackBoneStartup.Filename);
                // HBNode is given the file's directory and its name without extension, so ReadText
                // gets the bare name rather than the full path.
                BackBoneStartup.Program = new HBNode(Path.GetDirectoryName(BackBoneStartup.Filename)).ReadText(f);
            }
        }
    }

    #region global

    /// <summary>
    /// Map setup is registered only on the first render; postbacks leave the client map as it is.
    /// </summary>
    protected void Page_PreRender(object sender, EventArgs e)
    {
        if (IsPostBack) return;
        InitMapsLocation();
    }

    private void HideNetworkControls()
    {
        SubRow1.Visible = false;
        SubRow2.Visible = false;
        SubRow3.Visible = false;
        SubRow4.Visible = false;
        SubRow5.Visible = false;
        SubRow6.Visible = false;
        SubRow7.Visible = false;
    }

    private void ShowNetworkControls()
    {
        SubRow1.Visible = true;
        SubRow2.Visible = true;
        SubRow3.Visible = true;
        SubRow4.Visible = true;
        SubRow5.Visible = true;
        SubRow6.Visible = true;
        SubRow7.Visible = true;
    }

    private void InitMapsLocation()
    {
        // A coordinate equal to float.MinValue counts as not stored, so saved coordinates are used
        // only when both differ from it by more than 0.01.
        if (Math.Abs(Root.PosLongitudeAsFloat - float.MinValue) > 0.01 &&
            Math.Abs(Root.PosLatitudeAsFloat - float.MinValue) > 0.01)
        {
            // Note the argument order: SetInitialPosition is passed longitude first, then
            // latitude, formatted with the invariant culture so a decimal comma never breaks the
            // script, e.g. 8.54 and 47.37 become SetInitialPosition(8.54,47.37).
            ScriptManager.RegisterStartupScript(Page, Page.GetType(), "InitLocation",
                                                "setTimeout(function(){initialize(13);SetInitialPosition(" +
                                                Root.PosLongitudeAsFloat.ToString(CultureInfo.InvariantCulture) + "," + Root.PosLatitudeAsFloat.ToString(CultureInfo.InvariantCulture) +
                                                "); }, 300);",
                                                true);
        }
        else if (!string.IsNullOrWhiteSpace(Root.Location))
        {
            ScriptManager.RegisterStartupScript(Page, Page.GetType(), "InitLocation",
                                                "setTimeout(function(){initialize(13);SetInitialPosition(0,0,encodeURIComponent('" +
                                                System.Web.HttpUtility.JavaScriptStringEncode(Root.LocCode + "," + Root.LocationWithoutNewline) +
                                                "')); }, 300);", true);
        }
        else
        {
            // Neither coordinates nor an address: the map opens at zoom 7 with no position,
            // instead of 13.
            ScriptManager.RegisterStartupScript(Page, Page.GetType(), "InitLocation", "initialize(7);", true);
        }
    }

    private void Master_SaveClicked(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("System_Edit");
        Root.Owner = SystenNameTextBox.Text;
        Root.Location = SystemAddressTextBox.Text;
        Root.LocCode = SystenPostalCodeTextBox.Text;
        // SetLatLong sets this flag when a map click stores the position; the text boxes then hold
        // stale values, so they are written back only when the flag is absent. The flag is removed
        // at once so it affects only one save.
        var changedByClick = Session["SystemChangedByClick"] as bool?;
        Session.Remove("SystemChangedByClick");
        if (changedByClick != true)
        {
            Root.PosLongitude = TextBoxPosLongitude.Text;
            Root.PosLatitude = TextBoxPosLatitude.Text;
        }
        Root.Email = TextBoxEmail.Text;
        if (ConfigTabInfo.Visible)
        {
            SaveLicenseKey();
        }
        // With the open-program subscription the edited program is written; without it, only an
        // emptied program is saved, as an empty file, and any other edit is dropped.
        if (ConfigPrg.Visible)
        {
            if (SecurityHelper.HasSubscription(HBSubscription.HB_HASOPENPRG))
            {
                var node = new HBNode(Path.GetDirectoryName(BackBoneStartup.Filename));
                var f = Path.GetFileNameWithoutExtension(BackBoneStartup.Filename);
                node.WriteText(f, BackBoneStartup.Program);
            }
            else if (string.IsNullOrWhiteSpace(BackBoneStartup.Program))
            {
                var node = new HBNode(Path.GetDirectoryName(BackBoneStartup.Filename));
                var f = Path.GetFileNameWithoutExtension(BackBoneStartup.Filename);
                node.WriteText(f, string.Empty);
            }
        }
        new HBDebug(GlobalParameters.HouseBaseRoot).LogDebugInfo = BoolLogDebugInfo.BoolValue;

        // Redirecting to the same URL reloads the page as a first request, so InitData shows the
        // values just stored.
        Response.Redirect(Request.RawUrl);
    }

    #endregion

    #region Help

    private void InitData()
    {
        SystenNameTextBox.Text = Root.Owner;

        // A missing e-mail is marked by dark red fill and a red border on the text box.
        if (string.IsNullOrWhiteSpace(Root.Email))
        {
            TextBoxEmail.BackColor = System.Drawing.Color.FromArgb(255, 51, 4, 4);
            TextBoxEmail.BorderColor = System.Drawing.Color.FromArgb(255, 200, 4, 4);
        }
        TextBoxEmail.Text = Root.Email;
        SystemAddressTextBox.Text = Root.Location;
        SystenPostalCodeTextBox.Text = Root.LocCode;
        TextBoxPosLongitude.Text = Root.PosLongitude;
        TextBoxPosLatitude.Text = Root.PosLatitude;

        BoolLogDebugInfo.BoolValue = new HBDebug(GlobalParameters.HouseBaseRoot).LogDebugInfo;

        if (CloudDataStoreHelper.IsCloud)
        {
            ConfigTabInfo.Visible = false;
            ConfigRowLogDebugInfo.Visible = false;
        }

        if (ConfigTabInfo.Visible)
        {
            LoadSystemVersions();

            LabelDotNetVersion.Text = Environment.Version.ToString();
            var cpps = new InterfacesAndClasses.CPPS();
            // A serial number above zero shows the serial row and hides the fingerprint row;
            // otherwise only the hardware fingerprint row is shown.
            if (cpps.GetSerialNr() > 0)
            {
                ConfigRowHardwareFingerprint.Visible = false;
                LabelSerial.Text = cpps.GetSerialNrDesc();
            }
            else
            {
                ConfigRowSerial.Visible = false;
                LabelHardwareFingerprint.Text = cpps.GetSystemFingerprintFirst10DigitsDesc();
            }
            LabelLicenseType.Text = cpps.GetDisplayVersion();
            TextBoxLicenseKey.Text = InterfacesAndClasses2.RegistryHelper.GetApplicationKey("LicenseKey");
        }
    }
    private void InitNetwork()
    {
        if (CloudDataStoreHelper.IsCloud)
        {
            ConfigTabNetwork.Visible = false;
        }
        if (ConfigTabNetwork.Visible)
        {
            try
            {
                // The leading blank entry lets the user deselect all adapters, which LoadNicInfo
                // treats as hiding the detail rows.
                ListBoxNic.Items.Add("");
                foreach (var nic in InterfacesAndClasses2.NetworkHelper.GetActiveNetworkInterfaces())
                {
                    ListBoxNic.Items.Add(nic.Description);
                }
            }
            catch (Exception)
            {
            }
            
            // Detail rows start hidden until an adapter is picked.
            HideNetworkControls();
        }
    }

    private void LoadSystemVersions()
    {
        VersionContainer.Attributes["style"] = "overflow:auto;";

        var lines = new Hashtable();
        // Entries with a blank key or value are dropped, and the Hashtable keeps only the first
        // value seen for a repeated key.
        var list = InterfacesAndClasses2.InstallationHelper.GetAllVersions().Where(s => !string.IsNullOrWhiteSpace(s.Key) && !string.IsNullOrWhiteSpace(s.Value)).ToList();
        foreach (var i in list)
        {
            if (!lines.ContainsKey(i.Key)) lines.Add(i.Key, i.Value);
        }
        if (lines.Count == 0)
        {
            LabelVisi.Text = Root.Version;
        }
        else
        {
            // All values are compared with the first one so the label can show a single version
            // when every entry agrees.
            var hasDifferent = false;
            {
                var first = string.Empty;
                foreach (DictionaryEntry f in lines)
                {
                    if (string.IsNullOrEmpty(first)) first = (string)f.Value;
                    if ((string)f.Value != first) hasDifferent = true;
                }
            }
            LabelVisi.Text = "<br/>";
            // Hashtable order is not defined, so lines can appear in any order. Example: {A:"1.2",
            // B:"1.2"} shows "1.2"; {A:"1.2", B:"1.3"} shows "<br/>" followed by lines like "1.2 -
            // A<br/>1.3 - B<br/>".
            foreach (DictionaryEntry f in lines)
            {
                if (!hasDifferent) { LabelVisi.Text = (string)f.Value; break; }
                LabelVisi.Text += f.Value + " - " + f.Key + "<br/>";
            }
        }
    }

    /// <summary>
    /// If the key has changed, SaveLicenseKey already runs a check, and this handler then runs
    /// another; an unchanged key is checked once.
    /// </summary>
    protected void ButtonCheckLicenseClicked(object sender, EventArgs e)
    {
        SaveLicenseKey();
        CheckLicenseKey();
    }

    protected void ListBoxNic_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        LoadNicInfo(InterfacesAndClasses2.NetworkHelper.GetNetworkInterface(ListBoxNic.SelectedValue, false));
    }

    private void LoadNicInfo(InterfacesAndClasses2.NetworkHelper.NetworkInterface nic)
    {
        // The blank entry is tested before nic is touched, so selecting it only hides the rows.
        if (string.IsNullOrEmpty(ListBoxNic.SelectedValue))
        {
            HideNetworkControls();
            return;
        }
        ShowNetworkControls();
        
        TextBoxIpAddress.Text = nic.IPAddress;
        TextBoxSubnet.Text = nic.SubnetMask;
        TextBoxGateway.Text = nic.Gateway;
        BoolDHCP.BoolValue = nic.DhcpEnabled;
        TextBoxDNS1.Text = nic.Dns1;
        TextBoxDNS2.Text = nic.Dns2;
    }

    /// <summary>
    /// Static page method called from client script; EnableSession is needed for the session flag
    /// that Master_SaveClicked reads.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string SetLatLong(object latLong)
    {
        SecurityHelper.CheckRight("System_Edit");
        // Expects a JSON object with latitude and longitude members; if one is missing, its
        // indexer result is null and ToString throws.
        var jobj = JObject.Parse(latLong.ToString());
        var latitude = jobj["latitude"];
        var longitude = jobj["longitude"];
        // A static method has no page instance, so it builds its own HBRoot to set the position
        // on.
        var root = new HBRoot();
        root.PosLatitude = latitude.ToString();
        root.PosLongitude = longitude.ToString();
        System.Web.HttpContext.Current.Session["SystemChangedByClick"] = true;
        return "sucess";
    }

    /// <summary>
    /// Returns true only when the text box differs from the stored key, in which case the new key
    /// is stored and checked at once.
    /// </summary>
    private bool SaveLicenseKey()
    {
        var licensekey = InterfacesAndClasses2.RegistryHelper.GetApplicationKey("LicenseKey");
        if (licensekey != TextBoxLicenseKey.Text)
        {
            InterfacesAndClasses2.RegistryHelper.SetApplicationKey("LicenseKey", TextBoxLicenseKey.Text);
            CheckLicenseKey();
            return true;
        }
        return false;
    }

    private void CheckLicenseKey()
    {
        // Resets SecurityHelper.CPPS_DateTime to DateTime.MinValue before CPPS.YesOrNo runs, then
        // reloads the top-level window so the whole page shows the new license state.
        SecurityHelper.CPPS_DateTime = DateTime.MinValue;
        CPPS.YesOrNo(Page.Application);
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "top.location.reload(true);", true);
    }
    #endregion

    #region Save Ip
    protected void ButtonSaveIpClicked(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("System_Edit");

        // Fetches the adapter by the selected description, overwrites every setting with the form
        // values, and hands it to UpdateNetworkAdapter.
        var nic = InterfacesAndClasses2.NetworkHelper.GetNetworkInterface(ListBoxNic.SelectedValue, false);
        nic.IPAddress = TextBoxIpAddress.Text;
        nic.SubnetMask = TextBoxSubnet.Text;
        nic.Gateway = TextBoxGateway.Text;
        nic.DhcpEnabled = BoolDHCP.BoolValue;
        nic.Dns1 = TextBoxDNS1.Text;
        nic.Dns2 = TextBoxDNS2.Text;

        var message = InterfacesAndClasses2.NetworkHelper.UpdateNetworkAdapter(nic);
        // The returned message goes through Visi2Helper.UrlEncode before it is placed inside the
        // quoted script argument to altavioAlert.
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(message) + "');", true);
    }
    #endregion
}
