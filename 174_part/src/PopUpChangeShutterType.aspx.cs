using System;
using System.Web;
using System.Web.UI.WebControls;
using HouseBaseData.Actors;

public partial class Panels_Computer_Assistants_Common_PopUpChangeShutterType : Visi2PageBase
{
    #region Fields and Properties

    // --- Attribute ---

    HBShutter _hbShutter;

    string path = string.Empty; // the full path to the movable device
    private string _backAds = string.Empty;

    #endregion Fields and Properties

    #region Method
    #region Methods Page-Events

    /// <summary>
    /// Initializes page before it will be rendered
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Page_Init(object sender, EventArgs e)
    {
        // --- Initialization --- 

        // get path from url
        if (!string.IsNullOrEmpty(Request.QueryString["path"]))
            path = Visi2Helper.UrlDecode(Request.QueryString["path"]);
        else
            throw new ArgumentException("Query string 'path' missing");

        _hbShutter = new HBShutter(path);
        if (!_hbShutter.Exists())
            throw new ArgumentException("Shutter does not exist: " + path);

        // Fill dropdown with ShutterType enum
        foreach (HBShutter.ShutterTypeEnum shutter in Enum.GetValues(typeof(HBShutter.ShutterTypeEnum)))
        {
            if (shutter != HBShutter.ShutterTypeEnum.NONE)
                ListBoxShutterType.Items.Add(new ListItem(Resources.Resource.ResourceManager.GetString("CONFIG_SHUTTER_TYPE_" + shutter.ToString().ToUpper()), shutter.ToString()));
        }

        // Preselect specified, already choosen type
        ListItem selectedItem = ListBoxShutterType.Items.FindByValue(_hbShutter.ShutterType.ToString());
        if (selectedItem != null) 
            selectedItem.Selected = true;


        if (!string.IsNullOrEmpty(Request.QueryString["BackAds"]))
            _backAds = Visi2Helper.UrlDecode(Request.QueryString["BackAds"]);

        // --- Write Title ---

        // write title
        Literal litTitle = new Literal();
        litTitle.Text = HouseBaseHelper.GetHouseBaseTypeAsString(_hbShutter.HouseBasePath) + " '" +
                        HouseBaseHelper.GetDescriptionOrEntryName(_hbShutter.HouseBasePath) + "' " + Resources.Resource.CHANGE;      

        // add title to content
        PlaceHolderTitle.Controls.Add(litTitle);

        // --- Initialization ---  

        // Show old name
        LiteralOldShutterTyp.Text = Resources.Resource.ResourceManager.GetString("CONFIG_SHUTTER_TYPE_" + _hbShutter.ShutterType.ToString().ToUpper());
    }

    /// <summary>
    /// Executes notation after loading page
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    #endregion Methods Page-Events

    #region Button-Events

    /// <summary>
    /// Execute button to change shutter type
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void ButtonChangeClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            try
            {
                // Change shutter type
                if (!string.Equals(ListBoxShutterType.SelectedValue, _hbShutter.ShutterType.ToString(), StringComparison.CurrentCultureIgnoreCase))
                {
                    HBShutter.ShutterTypeEnum shutter;

                    Enum.TryParse(ListBoxShutterType.SelectedValue, out shutter);
                    _hbShutter.ShutterType = shutter;
                    _hbShutter.SetDefaultValues(shutter);

                    // Set weather default values, only if weather has already moving devices.
                    // Because, if a device is added later, the SetDefaultValues() is called for the whole weather node.
                    if (_hbShutter.HasSubNode("Weather"))
                        _hbShutter.Weather.SetAllExistingDefaultValues(shutter);
                }

                string script = "parent.hidePopUp();";

                if (!string.IsNullOrEmpty(_backAds) && Visi2Helper.IsLocalUrl(Visi2Helper.UrlDecode(_backAds)))
                    script += "top.setUrlOfCurrentIframe('" + HttpUtility.JavaScriptStringEncode(Visi2Helper.UrlDecode(_backAds)) + "');";

                ClientScript.RegisterStartupScript(GetType(), string.Empty, script, true);
            }
            catch
            {
                // e.g. insufficient access rights
                string script = "parent.hidePopUp(); parent.altavioAlert('" +
                    Visi2Helper.UrlEncode(Resources.Resource.CONFIG_MSG_ERROR_CANNOT_DUPLICATE_DIRECTORY) + "')";

                ClientScript.RegisterStartupScript(GetType(), "duplicateError", script, true);
            }
        }
    }

    #endregion Button-Events
    #endregion Method
}
