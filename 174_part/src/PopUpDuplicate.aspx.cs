using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.IO;

public partial class Panels_Computer_Assistants_Common_PopUpDuplicate : Visi2PageBase
{
    #region Fields and Properties

    // --- Attribute ---

    private string _oldPath = string.Empty; // the old and full path of the directory that should be duplicated
    private string _parentPath = string.Empty; // the parent directory of the directory that should be duplicated
    private string _oldName = string.Empty; // old file name
    private string _backAds = string.Empty;

    InterfacesAndClasses.HouseBaseAccess _hba = null;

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

        // INCOMING: The directory, which should be duplicated.

        if (!string.IsNullOrEmpty(Request.QueryString["path"]))
            _oldPath = Visi2Helper.UrlDecode(Request.QueryString["path"]);
        else
            throw new ArgumentException("Query string 'path' missing");
        if (!Visi2Helper.IsPathWithinHouseBasePath(_oldPath))
            throw new ArgumentException("Query string 'path' outside the data root");

        _hba = new InterfacesAndClasses.HouseBaseAccess(_oldPath);

        _parentPath = Directory.GetParent(_oldPath).FullName;

        // Get the name of the old directory
        _oldName = Path.GetFileName(_oldPath);

        // Go back here after duplicating
        if (!string.IsNullOrEmpty(Request.QueryString["BackAds"]))
            _backAds = Visi2Helper.UrlDecode(Request.QueryString["BackAds"]);

        // --- Write Title ---

        // ### Titel schreiben
        Literal litTitle = new Literal();
        litTitle.Text = HouseBaseHelper.GetHouseBaseTypeAsString(_hba, false) + " '" + HouseBaseHelper.GetDescriptionOrEntryName(_hba) + "' " + Resources.Resource.DUPLICATE;        
        
        // add text to content
        PlaceHolderTitle.Controls.Add(litTitle);

        // --- Initialization --- 

        // alten Namen anzeigen
        LiteralOldName.Text = _oldName;

        // Namen verdoppeln
        TextBoxNewName.Text = _oldName + "_" + Resources.Resource.COPY;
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

    #region Validation

    /// <summary>
    /// Custom Validation
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        // Make new name compatible for filesystem
        string strNewName = InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxNewName.Text);
        TextBoxNewName.Text = strNewName;

        // Name not empty
        if (string.IsNullOrEmpty(TextBoxNewName.Text))
        {
            cusCustom.ErrorMessage = Resources.Resource.CONFIG_MSG_ERROR_INSERT_NAME;
            e.IsValid = false;
        }
        // Check for invalid symbols
        else if (Visi2Helper.HasStringSpecialChars(TextBoxNewName.Text))
        {
            cusCustom.ErrorMessage = Resources.Resource.CONFIG_MSG_ERROR_SYMBOL_INVALID;
            e.IsValid = false;
        }

        // Name changed 
        else if (strNewName.ToLower().Equals(_oldName.ToLower()))
        {
            cusCustom.ErrorMessage = Resources.Resource.CONFIG_MSG_ERROR_NO_NAME_CHANGE;
            e.IsValid = false;
        }

        // direcory with same name still exists (even if upper and lower cases differ)
        // sounds like performance hazard, but obviously not more on NTFS drives.
        else if (Directory.Exists(Path.Combine(_parentPath, strNewName)))
        {
            cusCustom.ErrorMessage = Resources.Resource.CONFIG_MSG_COPY_ALREADY_EXISTS;
            e.IsValid = false;
        }

        // Everything's ok!
        else
        {
            e.IsValid = true;
        }
    }

    #endregion Validation

    #region Button-Events

    /// <summary>
    /// Executes button to duplicate directory
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void ButtonDuplicateClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            try
            {
                /// Duplicate/Copy Directory

                // ### combine later new complete directory path
                string newPath = Path.Combine(_parentPath, InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxNewName.Text));
                InterfacesAndClasses.HouseBaseAccess dupHb = new InterfacesAndClasses.HouseBaseAccess(newPath);

                Visi2Helper.CopyFolder(_oldPath, newPath, null);

                if (_hba.ExistsText("PosX") && _hba.ExistsText("PosY"))
                {
                    System.Drawing.Point p = _hba.ReadPosXY();
                    p.X += 10;
                    p.Y += 10;
                    dupHb.WritePosXY(p);
                }

                dupHb.WriteText("Description", dupHb.EntryName);

                // Reseting MapElements, so changes are taken into construction post
                Session["MapElements"] = null;

                string script = "parent.hidePopUp(); parent.altavioAlert('" +
                 Visi2Helper.UrlEncode(Resources.Resource.CONFIG_MSG_DIRECTORY_SUCCESSFULLY_DUPLICATED) + "');";

                if (!string.IsNullOrEmpty(_backAds) && Visi2Helper.IsLocalUrl(Visi2Helper.UrlDecode(_backAds)))
                    script += "top.setUrlOfCurrentIframe('" + HttpUtility.JavaScriptStringEncode(Visi2Helper.UrlDecode(_backAds)) + "');";

                ClientScript.RegisterStartupScript(GetType(), String.Empty, script, true);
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
