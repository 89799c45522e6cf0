/*
 * Shows one newly found device as a row in a bulk insert list and collects whether to insert it,
 * its description and the building section (map) it goes to. The host sets NewDevice and
 * DefaultMap before Page_Load, which fills the picture, address, tooltip and description and
 * rebuilds the map list. The add handler can create a new section under the Maps node and set
 * _keepAliveOnce. Page_PreRender then reads that flag and the InsertError flag to decide what the
 * row keeps and how it is coloured.
 */
using System;
using System.IO;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Drawing;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using HouseBaseData.Maps;
using Resources;

namespace UserControls.ZeroConfig
{
    public partial class UserControls_ZeroConfig_BulkInsertControl : UserControl
    {
        /// <summary>
        /// Read in Page_Load without a null check outside the picture switch, so it must be
        /// assigned before the page loads.
        /// </summary>
        private HBZeroConfigNewDevice _newDevice;
        /// <summary>
        /// Entry name of the map to preselect; it is compared with each map's EntryName ignoring
        /// case.
        /// </summary>
        private string _defaultMap;
        /// <summary>
        /// Set only by CreateNewMap during a click and not persisted, so it lasts for the current
        /// request only.
        /// </summary>
        private bool _keepAliveOnce;

        #region Properties

        public HBZeroConfigNewDevice NewDevice
        {
            get { return _newDevice; }
            set { _newDevice = value; }
        }

        public string DefaultMap
        {
            get { return _defaultMap; }
            set { _defaultMap = value; }
        }

        public string Description
        {
            get
            {
                return TextBoxDesc.Text;
            }
        }

        /// <summary>
        /// Empty when the "new building section" entry is selected, because that entry's value is
        /// the empty string.
        /// </summary>
        public string Map
        {
            get
            {
                return ListBoxMaps.SelectedValue;
            }
        }

        public bool ShouldInsert
        {
            get
            {
                return InsertCheckBox.Checked;
            }
            // Also recolours the panel: grey (75,75,75) when checked and near-black (5,5,5) when
            // not, the same rule as InsertCheckBox_OnCheckedChanged.
            set
            {
                InsertCheckBox.Checked = value;

                InsertPanel.BackColor = InsertCheckBox.Checked ? Color.FromArgb(75, 75, 75) : Color.FromArgb(5, 5, 5);
            }
        }

        /// <summary>
        /// One-shot flag: Page_PreRender paints the panel red and then resets it to false.
        /// </summary>
        public bool InsertError
        {
            get;
            set;
        }

        #endregion Properties

        protected void Page_Load(object sender, EventArgs e)
        {
            // A message kept from an earlier request is shown again, green when it contains the
            // marker text "erfolgreich" and red otherwise.
            if (!String.IsNullOrEmpty(NewMapMessage.Text))
            {
                NewMapName.Attributes["style"] += "color:white;";
                NewMapMessage.Visible = true;

                if (NewMapMessage.Text.ToLower().Contains("erfolgreich"))
                {
                    NewMapMessage.Attributes["style"] += "color:green;";
                }
                else
                {
                    NewMapMessage.Attributes["style"] += "color:red;";
                }
            }
            
            var displayPictureFile = string.Empty;
            // If reading the device type throws, the catch uses the same question-mark picture as
            // an unknown type.
            try
            {
                switch (NewDevice.HouseBaseType)
                {
                    case HouseBaseType.RELAY_SENSOR:
                        displayPictureFile = "relais60x60.png";
                        break;
                    case HouseBaseType.DIM_SENSOR:
                        displayPictureFile = "dimmer60x60.png";
                        break;
                    case HouseBaseType.TEMPERATURE_SENSOR:
                    case HouseBaseType.CLIMATE_SENSOR:
                        displayPictureFile = "temp60x60.png";
                        break;
                    case HouseBaseType.SHUTTER_SENSOR:
                        displayPictureFile = "shutter60x60.png";
                        break;
                    case HouseBaseType.ALARM_INFORM:
                        displayPictureFile = "alarm60x60.png";
                        break;
                    case HouseBaseType.UPSWITCH_ON:
                        displayPictureFile = "switch60x60.png";
                        break;
                    case HouseBaseType.UPSTATE_INDICATOR:
                        displayPictureFile = "indicator60x60.png";
                        break;
                    default:
                        displayPictureFile = "Question60x60.png";
                        break;
                }
            }
            catch
            {
                displayPictureFile = "Question60x60.png";
            }

            ImagePic.ImageUrl = "/Visi2/Theme/Symbols/Assistant/" + displayPictureFile;
            ImagePic.Attributes["style"] = "cursor:pointer";
            ImagePic.Attributes["onclick"] = Visi2Helper.GetScriptShowImageFullscreen(NewDevice.DisplayPictureFullPath);

            // Header, title, footer and info are joined with <br/>; the address tooltip also
            // appends the device id in italics.
            var tooltipString = "<b>" + _newDevice.DisplayHeader + "</b><br/>" + _newDevice.DisplayTitle + "<br/>" + NewDevice.DisplayFooter + "<br/>" + NewDevice.DisplayInfo;
            LabelAddress.Text = NewDevice.DeviceIdString;
            LabelAddress.Attributes["title"] = tooltipString + "<br/><i>" + NewDevice.DeviceIdString + "</i>";
            TextBoxDesc.Text = _newDevice.DisplayTitle;
            TextBoxDesc.Attributes["title"] = tooltipString;

            // Runs on every load, so the list is rebuilt before any click handler reads the
            // selection.
            InitMaps();
        }

        protected void Page_PreRender(object sender, EventArgs e)
        {
            // ListItem.Contains compares both text and value, so an entry is found only when its
            // text and value both equal the typed name.
            var find = new ListItem(NewMapName.Text, NewMapName.Text);

            if (ListBoxMaps.Items.Contains(find))
            {
                ListBoxMaps.SelectedIndex = ListBoxMaps.Items.IndexOf(find);
            }

            // The name is cleared on every response except the one in which CreateNewMap ran.
            if (!_keepAliveOnce)
            {
                NewMapName.Text = string.Empty;
            }
            
            if (InsertError)
            {
                InsertPanel.BackColor = Color.FromArgb(150, 20, 20);
                InsertError = false;
            }
        }

        /// <summary>
        /// Only acts when the empty-valued entry is selected; with an existing map selected, no
        /// node is created and the success message is shown.
        /// </summary>
        protected void altaVioAdd_Click(object sender, EventArgs e)
        {
            try
            {
                bool newBuilding = false;
                string message = string.Empty;

                string locationName = ListBoxMaps.SelectedValue;

                if (String.IsNullOrEmpty(locationName))
                {
                    // An empty name sets the prompt message, and any non-empty message keeps
                    // newBuilding false.
                    if (String.IsNullOrEmpty(NewMapName.Text))
                    {
                        message = Resource.CONFIG_ZERO_CONFIG_BULK_INSERT_NEW_BUILDING_SECTION;
                    }

                    // The stripped name is used as the node name, while the typed text is stored
                    // as the description.
                    locationName = Visi2Helper.GetStringWithoutSpecialChars(NewMapName.Text);

                    var locationNameExists = new HBNode(Path.Combine(Visi2Helper.HouseBasePath, "Maps", locationName));
                    if (locationNameExists.Exists())
                    {
                        message = string.Format(Resource.MSG_ERROR_BUILDING_SECTION_0_EXISTS, Server.HtmlEncode(locationName));
                    }

                    if (String.IsNullOrEmpty(message))
                    {
                        newBuilding = true;
                    }
                }

                if (newBuilding)
                {
                    CreateNewMap(locationName, NewMapName.Text);
                }

                // Only an empty message at this point is replaced by the success text, so the
                // prompt and "exists" errors reach the user unchanged.
                if (String.IsNullOrEmpty(message))
                {
                    message = string.Format(Resource.CONFIG_ZERO_CONFIG_BULK_MSG_SUCCESS_BUILDING_SECTION_CREATED, Server.HtmlEncode(NewMapName.Text));
                }

                NewMapMessage.Text = message;

                // Green or red is chosen by the same marker-text test that Page_Load applies on
                // later requests.
                if (NewMapMessage.Text.ToLower().Contains("erfolgreich"))
                {
                    NewMapMessage.Attributes["style"] += "color:green;";
                }
                else
                {
                    NewMapMessage.Attributes["style"] += "color:red;";
                }

                // The cached map elements are dropped so the next read of the session value finds
                // nothing and reloads.
                Session["MapElements"] = null;

                // After a new section is created, cookies switch the main view to the Topo tab on
                // the new map, and a client postback of 'BulkUpdatePanel' refreshes the
                // surrounding page. Otherwise only this control's update panel is refreshed.
                if (newBuilding)
                {
                    Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Topo");
                    Visi2Helper.WriteCookie(Response, "Visi2TabTopo", Page.ResolveUrl("~") + "Panels/Computer/Map/ShowMap.aspx" + Visi2Helper.UrlEncode("?map=" + locationName + "&Standalone=false"));
                    Visi2Helper.WriteCookie(Response, "Visi2TabTopoId", "Topo" + locationName);
                    
                    ScriptManager.RegisterStartupScript(this.Page, typeof(string), "manualPostBack", "__doPostBack('BulkUpdatePanel', '');", true);
                }
                else
                {
                    BulkSingleUpdate.Update();
                }
            }
            catch (Exception ex)
            {
                // The exception text is HTML-encoded before it is put into the label.
                NewMapMessage.Text = Server.HtmlEncode(ex.Message);
                NewMapMessage.Attributes["style"] += "color:red;";
                NewMapMessage.Visible = true;
                BulkSingleUpdate.Update();
            }
        }

        /// <summary>
        /// Creates the node Maps/posP (the second CreateSubNode argument is passed as true) and
        /// writes its Description, TextLink and ViewMode ("Simple") values.
        /// </summary>
        private void CreateNewMap(string posP, string desc)
        {
            var pathToCreate = Visi2Helper.HouseBasePath + "/Maps";

            var dir = new HBNode(pathToCreate);
            dir = dir.CreateSubNode(posP, true);

            dir.WriteText("Description", desc, false);
            dir.WriteText("TextLink", desc, false);
            dir.WriteText("ViewMode", "Simple", false);

            // Keeps the typed name in the box for this response, so a later postback can find and
            // select the matching list entry in Page_PreRender.
            _keepAliveOnce = true;
        }

        private void InitMaps()
        {
            ListBoxMaps.Items.Clear();

            ListItem init;
            
            foreach (var map in HBMap.FindAll())
            {
                init = new ListItem(map.LocalizedDescription, map.EntryName);
                // ClearSelection comes before marking the match, so at most one entry is selected
                // even if several names match DefaultMap ignoring case.
                if (String.Equals(init.Value, DefaultMap, StringComparison.CurrentCultureIgnoreCase))
                {
                    ListBoxMaps.ClearSelection();
                    init.Selected = true;
                }

                // Items equal in both text and value are added once only.
                if (!ListBoxMaps.Items.Contains(init))
                {
                    ListBoxMaps.Items.Add(init);
                }
            }
            
           // The empty value is how altaVioAdd_Click recognises this entry as a request for a new
           // section.
           var newMap = new ListItem("<" + Resource.CONFIG_NEW_BUILDING_SECTION + ">", string.Empty);

           if (!ListBoxMaps.Items.Contains(newMap))
           {
               ListBoxMaps.Items.Add(newMap);
           }
        }


        /// <summary>
        /// Ignores senders that are not a CheckBox.
        /// </summary>
        public void InsertCheckBox_OnCheckedChanged(object sender, EventArgs e)
        {
            var cbInsert = sender as CheckBox;
            if (cbInsert == null)
                return;

            InsertPanel.BackColor = cbInsert.Checked ? Color.FromArgb(75, 75, 75) : Color.FromArgb(5, 5, 5);
        }
    }
}
