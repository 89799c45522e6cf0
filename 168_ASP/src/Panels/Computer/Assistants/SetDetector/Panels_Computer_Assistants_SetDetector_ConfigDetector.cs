/*
 * Serves the settings page for one detector entry under the Sensors\Detectors folder of the house
 * base. Page_Init decodes the entry name from the query string and rejects any name that resolves
 * outside that folder. It then opens one HouseBaseAccess on the entry, shares it with every
 * settings tab, and fills the Invert and InputMode rows from stored text values, hiding a row
 * whose value is absent. When the master page raises SaveClicked, the tabs save first, and then
 * only visible rows are written back.
 */
namespace Panels.Computer.Assistants.SetDetector {
    using System;
    using System.IO;
    using System.Web;
    using System.Web.Caching;
    using System.Web.UI;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.Script.Services;
    using System.Web.Services;
    using System.Web.SessionState;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.Util;
    using System.Xml.Serialization;
    using ASP;
    using InterfacesAndClasses2;
    
    
    public class Panels_Computer_Assistants_SetDetector_ConfigDetector : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
        
        protected ASP.usercontrols_config_configtabcommoncontrol_ascx ConfigTabCommon;
        
        protected ASP.usercontrols_config_boolcontrol_ascx BoolInvert;
        
        protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowInvert;
        
        protected ASP.usercontrols_config_connecttoalarmzonecontrol_ascx ConnectToAlarmZone;
        
        protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowAlarmZones;
        
        protected System.Web.UI.WebControls.ListBox ListBoxInputMode;
        
        protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowInputMode;
        
        protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabDetector;
        
        protected ASP.usercontrols_config_configtabvisualisationcontrol_ascx ConfigTabVisu;
        
        protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
        
        protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
        
        protected ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx ConfigTabFunctionDesc;
        
        /// <summary>
        /// Stays null when the entryname parameter is missing or empty, and Path.Combine then
        /// throws ArgumentNullException in Page_Init.
        /// </summary>
        private string _entryname;
        
        /// <summary>
        /// A single instance is created per request and shared by the page and all five tabs, so
        /// Page_Init reads and SaveClicked writes go through the same object.
        /// </summary>
        private InterfacesAndClasses.HouseBaseAccess _hba;
        
        protected System.Web.Profile.DefaultProfile Profile {
            get {
                return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
            }
        }
        
        protected ASP.global_asax ApplicationInstance {
            get {
                return ((ASP.global_asax)(this.Context.ApplicationInstance));
            }
        }
        
        public new ASP.masterpages_config_master Master {
            get {
                return ((ASP.masterpages_config_master)(base.Master));
            }
        }
        
        /// <summary>
        /// The handler is attached during Init on every request, so it is in place before the
        /// master page raises SaveClicked on a postback.
        /// </summary>
        protected void Page_Init(object sender, System.EventArgs e) {
            // hook into the event SaveClicked on the master page
            ((MasterPages_Config)(this.Master)).SaveClicked += new EventHandler(this.SaveClicked);
            
            // get the url parameters
            if (!String.IsNullOrEmpty(Request.QueryString["entryname"])) {
                _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
            }
            
            // initialize the hba
            string detectorsPath = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Sensors\\Detectors");
            // If the entry name is a rooted path, Path.Combine returns that path alone, and the
            // check below must then reject it.
            string entryPath = System.IO.Path.Combine(detectorsPath, _entryname);
            // For example, an entry name of "..\Other" resolves to a sibling of Detectors and
            // produces a 400 response before anything is read.
            if (!IsInsideFolder(detectorsPath, entryPath)) {
                throw new HttpException(400, "Invalid entry name.");
            }
            _hba = new InterfacesAndClasses.HouseBaseAccess(entryPath);
            
            // give the hba to the child controls
            ConfigTabCommon.Hba = _hba;
            ConfigTabVisu.Hba = _hba;
            ConfigTabPrg.Hba = _hba;
            ConfigTabInterface.Hba = _hba;
            ConfigTabFunctionDesc.Hba = _hba;
            
            // get the description of the device for the title
            ConfigTabDetector.Title = (Resources.Resource.CONFIG_SETTINGS_FOR + HouseBaseHelper.GetDescriptionOrEntryName(_hba));
            
            // Invert
            if (!_hba.ExistsText("Invert")) {
                ConfigRowInvert.Visible = false;
            }
            else {
                // The checkbox holds the negation of the stored flag, and a missing or unreadable
                // value defaults to "false". SaveClicked negates the checkbox again on write.
                BoolInvert.BoolValue = !_hba.ReadBooleanText("Invert", "false");
            }
            
            // connect the alarmzone control
            ConnectToAlarmZone.SubPath = ("Sensors\\Detectors\\" + _entryname);
            
            if (_hba.ExistsText("InputMode")) {
                int inputmode = _hba.ReadIntegerText("InputMode", 0);
                // The list is cleared before the six modes are added, so it holds exactly values 0
                // to 5 each time Init runs.
                ListBoxInputMode.Items.Clear();
                ListBoxInputMode.Items.Add(new System.Web.UI.WebControls.ListItem(Resources.Resource.CONFIG_DETECTOR_INPUTMODE_0, "0"));
                ListBoxInputMode.Items.Add(new System.Web.UI.WebControls.ListItem(Resources.Resource.CONFIG_DETECTOR_INPUTMODE_1, "1"));
                ListBoxInputMode.Items.Add(new System.Web.UI.WebControls.ListItem(Resources.Resource.CONFIG_DETECTOR_INPUTMODE_2, "2"));
                ListBoxInputMode.Items.Add(new System.Web.UI.WebControls.ListItem(Resources.Resource.CONFIG_DETECTOR_INPUTMODE_3, "3"));
                ListBoxInputMode.Items.Add(new System.Web.UI.WebControls.ListItem(Resources.Resource.CONFIG_DETECTOR_INPUTMODE_4, "4"));
                ListBoxInputMode.Items.Add(new System.Web.UI.WebControls.ListItem(Resources.Resource.CONFIG_DETECTOR_INPUTMODE_5, "5"));
                // A stored mode outside 0 to 5, such as 7, matches no item and leaves nothing
                // selected. SaveClicked then skips the write, so the 7 is kept.
                System.Web.UI.WebControls.ListItem listitem = ListBoxInputMode.Items.FindByValue(inputmode.ToString());
                if ((listitem != null)) {
                    listitem.Selected = true;
                }
            }
            else {
                // A hidden row also stops SaveClicked from writing InputMode.
                ConfigRowInputMode.Visible = false;
            }
        }
        
        protected void Page_Load(object sender, System.EventArgs e) {
        }
        
        private static bool IsInsideFolder(string baseFolder, string path) {
            // Separators are trimmed and exactly one is appended so that prefixes compare on whole
            // folder names. With this, "Detectors2\x" fails against "Detectors\", and "." resolves
            // to the base folder itself, which has no trailing separator and is rejected.
            string fullBase = System.IO.Path.GetFullPath(baseFolder).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar) + System.IO.Path.DirectorySeparatorChar;
            string fullPath = System.IO.Path.GetFullPath(path);
            return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
        }
        
        /// <summary>
        /// Each tab saves through the shared _hba before the page writes its own two values.
        /// </summary>
        private void SaveClicked(object sender, System.EventArgs e) {
            // save the child controls
            ConfigTabCommon.Save();
            ConfigTabVisu.Save();
            ConfigTabPrg.Save();
            ConfigTabInterface.Save();
            ConfigTabFunctionDesc.Save();
            
            // Invert
            if (ConfigRowInvert.Visible) {
                ((InterfacesAndClasses2.HBA)_hba).WriteText("Invert", (!BoolInvert.BoolValue).ToString());
            }
            
            // The SelectedItem check covers the case where no stored mode matched an item.
            if (ConfigRowInputMode.Visible && (ListBoxInputMode.SelectedItem != null)) {
                ((InterfacesAndClasses2.HBA)_hba).WriteText("InputMode", ListBoxInputMode.SelectedItem.Value);
            }
        }
    }
}
