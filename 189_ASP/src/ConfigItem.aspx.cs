/*
 * Code-behind for the configuration page of one item whose folder lies under the house base's
 * Sensors/Items directory, picked by the "entryname" query value. Page_Init resolves and checks
 * that folder, builds one HouseBaseAccess and one HBItem from it, and hands them to the tab user
 * controls before the thumbnail is set up. The master page's save event then calls Save on five of
 * the tabs. The item's picture can be uploaded or deleted; after each change InitPicture refreshes
 * the thumbnail and delete button, and a successful upload also redirects to the same page with
 * tab 1 selected.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using Resources;
using InterfacesAndClasses;
using HouseBaseData;

public class Panels_Computer_Assistants_SetItem_ConfigItem : Visi2PageBase
{
    protected ASP.usercontrols_config_configtabcommoncontrol_ascx ConfigTabCommon;
    protected System.Web.UI.WebControls.Image ImageItemPicture;
    protected ASP.usercontrols_button_ascx ButtonDeleteItemPicture;
    protected FileUpload PictureUpload;
    protected Button ButtonUploadPicture;
    protected Label LabelUploadPicture;
    protected UpdatePanel UpdatePanelUploadButton;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivUploadPicture;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowUpload;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabItem;
    protected ASP.usercontrols_config_configtabpositioncontrol_ascx ConfigTabPosition;
    protected ASP.usercontrols_config_configtabvisualisationcontrol_ascx ConfigTabVisu;
    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
    protected ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx ConfigTabFunctionDesc;

    private string _entryname;
    private HouseBaseAccess _hba;
    private HouseBaseData.Sensors.HBItem _hbItem;

    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)this.Context.Profile; }
    }
    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }
    public new ASP.masterpages_config_master Master
    {
        get { return (ASP.masterpages_config_master)base.Master; }
    }
    protected void Page_Init(object sender, EventArgs e)
    {
        // Subscribed during Init so the master's save click reaches SaveClicked, which relies on
        // the tabs already holding the Hba set below.
        Master.SaveClicked += new EventHandler(SaveClicked);
        // Without an entryname, _entryname stays null when it is combined into the item path
        // below.
        if (!String.IsNullOrEmpty(Request.QueryString["entryname"]))
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
        string itemsPath = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Items");
        string itemPath = System.IO.Path.Combine(itemsPath, _entryname);
        // Names that resolve outside Items are rejected with HTTP 400, for example "..\Other", as
        // is a name that resolves to the Items folder itself.
        if (!IsInsideFolder(itemsPath, itemPath))
            throw new HttpException(400, "Invalid item name.");
        _hba = new HouseBaseAccess(itemPath);
        _hbItem = new HouseBaseData.Sensors.HBItem(_hba.HauseBasePath);
        // init tabs
        this.ConfigTabCommon.Hba = _hba;
        this.ConfigTabVisu.Hba = _hba;
        this.ConfigTabPrg.Hba = _hba;
        this.ConfigTabInterface.Hba = _hba;
        this.ConfigTabFunctionDesc.Hba = _hba;
        // The position tab gets the HBItem rather than the HouseBaseAccess.
        this.ConfigTabPosition.HbSensor = _hbItem;
        // init picture
        this.InitPicture();
    }
    protected void Page_Load(object sender, EventArgs e)
    {
    }
    private static bool IsInsideFolder(string baseFolder, string path)
    {
        char[] separators = { System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar };
        // Both paths are normalised and end in exactly one separator, so a base of "...\Items\"
        // does not match "...\ItemsOld\Lamp\".
        string basePath = System.IO.Path.GetFullPath(baseFolder).TrimEnd(separators) + System.IO.Path.DirectorySeparatorChar;
        string fullPath = System.IO.Path.GetFullPath(path).TrimEnd(separators) + System.IO.Path.DirectorySeparatorChar;
        // The strict length check excludes the base folder itself, and the prefix comparison
        // ignores case.
        return fullPath.Length > basePath.Length && fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
    }
    private void SaveClicked(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();
    }
    private void InitPicture()
    {
        ImageItemPicture.ImageUrl = String.Empty;
        ButtonDeleteItemPicture.Visible = false;
        string picturePath = null;
        if (_hbItem.HasPicture)
            picturePath = _hbItem.PicturePath;
        // The thumbnail is shown only when the picture path has both a file name and an extension;
        // otherwise the image stays empty and the delete button hidden.
        if (String.IsNullOrEmpty(picturePath) || String.IsNullOrEmpty(System.IO.Path.GetFileName(picturePath)) || String.IsNullOrEmpty(System.IO.Path.GetExtension(picturePath)))
            return;
        // The path is URL-encoded into the thumbnail handler's query, with a 215 by 215 size.
        ImageItemPicture.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + Visi2Helper.UrlEncode(_hbItem.PicturePath) + "&Width=215&Height=215";
        ButtonDeleteItemPicture.Visible = true;
    }
    private bool IsImage(string file)
    {
        if (String.IsNullOrEmpty(file))
            return false;
        string extension = System.IO.Path.GetExtension(file);
        // Only .jpg, .jpeg and .png pass, in any letter case.
        if (!String.IsNullOrEmpty(extension) && (extension.ToLower() == ".jpg" || extension.ToLower() == ".jpeg" || extension.ToLower() == ".png"))
            return true;
        return false;
    }
    protected void ButtonUploadPictureClicked(object sender, EventArgs e)
    {
        if (String.IsNullOrEmpty(PictureUpload.FileName))
        {
            LabelUploadPicture.Attributes["style"] = "color:red";
            LabelUploadPicture.Text = Resource.MSG_ERR_PLEASE_SELECT_FILE;
            return;
        }
        if (!IsImage(PictureUpload.FileName))
        {
            LabelUploadPicture.Attributes["style"] = "color:red";
            LabelUploadPicture.Text = Resource.CONFIG_ITEM_CHOOSEPIC;
            return;
        }

        try
        {
            // The old picture is removed first, so uploading a .png after a .jpg leaves only one
            // Picture file.
            DeleteItemPicture();
            // For example "Photo.JPG" is stored as "Picture.jpg" in the item folder.
            string destinationPath = System.IO.Path.Combine(_hbItem.HouseBasePath, "Picture" + System.IO.Path.GetExtension(PictureUpload.FileName).ToLowerInvariant());
            // The size is whole kilobytes plus one: 500 bytes gives 1, 2048 bytes gives 3.
            int contentLength = (PictureUpload.PostedFile.ContentLength / 1024) + 1; // + 1 to avoid 0
            PictureUpload.PostedFile.SaveAs(destinationPath);
            PictureUpload.PostedFile.InputStream.Dispose();
            PictureUpload.Dispose();
            LabelUploadPicture.Attributes["style"] = "color:green";
            // The success text is filled with the stored file name and that kilobyte count.
            LabelUploadPicture.Text = String.Format(Resource.MSG_SUCCESS_FILE_UPLOADED + "<br />", System.IO.Path.GetFileName(destinationPath), contentLength);
            this.InitPicture();
            this.SelectItemTab();
        }
        catch (Exception ex)
        {
            LabelUploadPicture.Attributes["style"] = "color:red";
            LabelUploadPicture.Text = String.Format(Resource.MSG_ERROR_0, ex.Message);
        }
    }
    private void DeleteItemPicture()
    {
        int retryCounter = 0;
        // The post-increment allows at most four tries (counter 0 to 3) while a picture exists; a
        // failed delete waits 100 ms, and if the file remains after that the method returns
        // without an error.
        while (_hbItem.HasPicture && retryCounter++ <= 3)
        {
            try
            {
                IOAccess.FileDelete(_hbItem.PicturePath);
            }
            catch (Exception)
            {
                System.Threading.Thread.Sleep(100);
            }
        }
    }
    protected void ButtonDeleteItemPictureClicked(object sender, EventArgs e)
    {
        // Clears any earlier upload message before the picture is deleted and the thumbnail
        // refreshed.
        LabelUploadPicture.Text = String.Empty;
        DeleteItemPicture();
        this.InitPicture();
    }
    private void SelectItemTab()
    {
        // Reloads the current raw URL with selectedTab set to "1" through Visi2Helper.
        Response.Redirect(Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", "1"));
    }
}
