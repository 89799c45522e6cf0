/*
 * Shows one stored address as a configuration row and lets the user edit it in a popup. On each
 * load it reads the address text from the directory part of Filename, fills the row title and
 * subtitle, and puts the text in the text box. A Title or Subtitle set by the host page wins;
 * otherwise the title comes from a resource plus any suffix after "address_", and the subtitle
 * comes from the stored description.
 */
using System;
using System.IO;
using InterfacesAndClasses;
using InterfacesAndClasses2;

public partial class UserControls_Config_ConfigRowAddress : System.Web.UI.UserControl
{
    private string _title;
    private string _subtitle;
    private string _filename;
    private string _interface;

    public UserControls_Config_ConfigRowAddress()
    {
    }

    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile) Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax) Context.ApplicationInstance; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // INIT DATA
        InitData();
    }

    /// <summary>
    /// Runs on every load, postbacks included, so the text box is refilled from storage on each
    /// request. The directory opens the store, the name without extension is the key for the text,
    /// and the full name with extension is the key for the description.
    /// </summary>
    private void InitData()
    {
        string fileName = Path.GetFileName(_filename);
        string fileNameWithoutExtension = Path.GetFileNameWithoutExtension(_filename);

        // base acces to get config values
        HouseBaseAccess ac = new HouseBaseAccess(Path.GetDirectoryName(_filename));

        // Get address
        string s = ac.ReadText(fileNameWithoutExtension, string.Empty);

        if (!string.IsNullOrEmpty(_title))
        {
            ConfigRow.Title = _title;
        }
        else
        {
            string title = Resources.Resource.CONFIG_ADDRESS;
            if (fileNameWithoutExtension.ToLower().StartsWith("address_"))
            {
                // The prefix test ignores case but the suffix keeps its own case, so
                // "Address_Home.txt" gives the resource title followed by " Home".
                title = title + " " + fileNameWithoutExtension.Substring("address_".Length);
            }

            ConfigRow.Title = title;
        }

        if (!string.IsNullOrEmpty(_subtitle))
        {
            ConfigRow.Subtitle = _subtitle;
        }
        else
        {
            // Get subtitle
            HouseBaseAccess.HBPropDescription hbd = ac.ReadDescription(fileName);
            // With no stored description, the subtitle keeps whatever the markup set.
            if (hbd != null)
            {
                ConfigRow.Subtitle = hbd.Description;
            }
        }

        TextBoxAddress.Text = s;
    }

    public string Title
    {
        get { return _title; }
        set { _title = value; }
    }

    public string Subtitle
    {
        get { return _subtitle; }
        set { _subtitle = value; }
    }

    public string Filename
    {
        get { return _filename; }
        set { _filename = value; }
    }

    public string Interface
    {
        get { return _interface; }
        set { _interface = value; }
    }

    /// <summary>
    /// The popup is told the file, the update panel's client id and Interface, so it can write the
    /// file and target this row's panel; 500 and 350 are passed straight to showPopUp.
    /// </summary>
    protected void ButtonEditAddressClicked(object sender, EventArgs e)
    {
        // Prepare link
        string url = "../../../Computer/Assistants/Common/PopUpAddress.aspx?filename=" + Visi2Helper.UrlEncode(_filename);
        url = url + "&controlid=" + UpdatePanelAddress.ClientID;
        url = url + "&interface=" + _interface;

        // Open popup
        string script = "showPopUp('" + url + "', " + 500 + ", " + 350 + ");";
        System.Web.UI.ScriptManager.RegisterStartupScript(Page, Page.GetType(), "changeAddress", script, true);
    }
}
