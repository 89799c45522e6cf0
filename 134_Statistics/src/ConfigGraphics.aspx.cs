/*
 * Edits the settings of one statistics graphic, which Page_Init loads from either a file path or a
 * name in the query string. Page_Init fills the form from the graphic only on first load. On save,
 * the master page's event writes the form back into the same Graphic field, so Page_Init must run
 * before any save, upload or delete handler. In cloud mode the file name and FTP settings are also
 * read and written through the graphic's text keys; otherwise those rows are hidden.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using Resources;
using HouseBaseData;
using System.IO;
using HouseBaseData.Controls.Statistics;
using System.Web.Services;
using System.Web.Profile;
using System.Text.RegularExpressions;

public partial class Panels_Computer_Assistants_Statistics_ConfigGraphics : Visi2PageBase
{
    /// <summary>
    /// Shared by every handler on the page and set once per request in Page_Init.
    /// </summary>
    private HBGraphics Graphic;

#region MasterPage properties
    public new ASP.masterpages_config_master Master {get {return (ASP.masterpages_config_master)this.Page.Master;}}
#endregion

#region Events
    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("CallFunction_Statistiken");

        // Registered on every request, postbacks included, so the master page's save reaches
        // Master_SaveClicked.
        Master.SaveClicked += new EventHandler(Master_SaveClicked);

        // The 'path' parameter wins when both are given; 'graphic' is looked up by name only if
        // 'path' is empty.
        if (!string.IsNullOrEmpty(Request.QueryString["path"]))
        {
            Graphic = new HBGraphics(Request.QueryString["path"]);
        }
        else if (!string.IsNullOrEmpty(Request.QueryString["graphic"]))
        {
            Graphic = HBGraphics.FindByName(Request.QueryString["graphic"]);
        }

        GraphicTab.Tab = Graphic.DisplayName;
        GraphicTab.Title = Graphic.DisplayName + " " + Resource.CONFIGURE;

        ButtonDelete.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_STATISTICS_GRAPHICS_MSG_CONFIRM_DELETE) + "'); return false;";
        
        // Fields are filled only on first load, so posted edits are not overwritten before
        // Master_SaveClicked reads them.
        if (!IsPostBack)
        {
            TextBoxDescription.Text = Graphic.Description;
            Prg.ProgramTextBox.Text = Graphic.Prg;

            TextBoxInterval.Text = Graphic.IntervalInSec.ToString();
            
            TextBoxHeight.Text = Graphic.Height.ToString();
            TextBoxWidth.Text = Graphic.Width.ToString();

            if (CloudDataStoreHelper.IsCloud)
            {
                TextBoxFilename.Text = Graphic.Filename;

                TextBoxFTPPath.Text = Graphic.ReadText("FtpServer");
                TextBoxFTPUsername.Text = Graphic.ReadText("FtpUsername");
                TextBoxFTPPassword.Text = Graphic.ReadText("FtpPassword");
                // The last upload status is shown in red if it contains 'error' in any letter
                // case, and in green otherwise.
                if (!string.IsNullOrWhiteSpace(Graphic.ReadText("lastFTPUpload")))
                {
                    FTPStatusLabel.Text = Graphic.ReadText("lastFTPUpload");
                    if (FTPStatusLabel.Text.ToLower().Contains("error"))
                    {
                        FTPStatusLabel.Attributes["style"] = "color:red";
                    }
                    else
                    {
                        FTPStatusLabel.Attributes["style"] = "color:green";
                    }
                }
            }
            else
            {
                ConfigRowFilename.Visible = false;
                ConfigRowFtp.Visible = false;
            }
        }

        // A thumbnail is shown only when a background file already exists in the graphic's folder.
        if (File.Exists(Path.Combine(Graphic.HouseBasePath, "Background.jpg")))
        {
            ImageCurrentBackground.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?path=" + Path.Combine(Graphic.HouseBasePath, "Background.jpg") + "&Width=100&Height=100";
        }

        // Choosing a file clicks the upload button, so the file posts back and ButtonUploadClicked
        // saves it.
        FileUpload.Attributes["onchange"] = "document.getElementById('" + ButtonUploadFile.ClientID + "').click();";
        SelectedFileForUploadHiddenField.Value = FileUpload.FileName;
    }

    private void Master_SaveClicked(object sender, EventArgs e)
    {
        Graphic.Description = TextBoxDescription.Text;
        Graphic.Prg = Prg.ProgramTextBox.Text;

        if (!string.IsNullOrWhiteSpace(TextBoxInterval.Text))
        {
            int iValue;

            if (int.TryParse(TextBoxInterval.Text, out iValue))
            {
                Graphic.IntervalInSec = iValue;
            }
            else
            {
                // For input like '30s', TryParse fails and the leading-digit match gives 30. For
                // 'abc' the match is empty, int.Parse throws, and the old interval stays.
                try
                {
                    Match matchWidth = Regex.Match(TextBoxInterval.Text, @"\d*");
                    Graphic.IntervalInSec = int.Parse(matchWidth.Value);
                }
                catch(Exception)
                {
                }
            }
        }
        
        if (!string.IsNullOrWhiteSpace(TextBoxHeight.Text))
        {
            int iValue = 0;

            if (int.TryParse(TextBoxHeight.Text, out iValue))
            {
                Graphic.Height = iValue;
            }
            else
            {
                // Same fallback as the interval: only leading digits are used, and otherwise the
                // height is left unchanged.
                try
                {
                    Match matchWidth = Regex.Match(TextBoxHeight.Text, @"\d*");
                    Graphic.Height = int.Parse(matchWidth.Value);
                }
                catch(Exception)
                {
                }
            }
        }

        if (!string.IsNullOrWhiteSpace(TextBoxWidth.Text))
        {
            int iValue = 0;

            if (int.TryParse(TextBoxWidth.Text, out iValue))
            {
                Graphic.Width = iValue;
            }
            else
            {
                // Same leading-digit fallback, so '800px' stores 800 and 'px' leaves the width
                // unchanged.
                try
                {
                    Match matchWidth = Regex.Match(TextBoxWidth.Text, @"\d*");
                    Graphic.Width = int.Parse(matchWidth.Value);
                }
                catch(Exception)
                {
                }
            }
        }

        if (CloudDataStoreHelper.IsCloud)
        {
            if (!string.IsNullOrWhiteSpace(TextBoxFilename.Text))
            {
                Graphic.Filename = TextBoxFilename.Text;
            }

            // The FTP values are written only when a server is entered. An empty server leaves all
            // three stored values as they were.
            if (!string.IsNullOrWhiteSpace(TextBoxFTPPath.Text))
            {
                Graphic.WriteText("FtpServer", TextBoxFTPPath.Text);
                Graphic.WriteText("FtpUsername", TextBoxFTPUsername.Text);
                Graphic.WriteText("FtpPassword", TextBoxFTPPassword.Text);
            }
        }
    }

    protected void ButtonUploadClicked(object sender, EventArgs e)
    {
        if (string.IsNullOrEmpty(FileUpload.FileName))
        {
            return;
        }

        string sPath = Graphic.HouseBasePath;

        // Every upload is stored under the fixed name Background.jpg and replaces the previous
        // file, whatever type was uploaded.
        FileUpload.SaveAs(Path.Combine(sPath, "Background.jpg"));

        LabelUpload.Attributes["style"] = "color:green";
        // The size is shown in whole kilobytes by integer division, so 2500 bytes shows as 2.
        LabelUpload.Text = string.Format(Resource.MSG_SUCCESS_FILE_UPLOADED + "<br />", FileUpload.PostedFile.FileName, FileUpload.PostedFile.ContentLength / 1024);

    }

    protected void DeleteClicked(object sender, EventArgs e)
    {
        // Response.Redirect ends the request, so nothing further runs on the deleted graphic.
        Graphic.Delete();
        Response.Redirect("Statistics.aspx");
    }

    protected void ButtonUpdate_OnClick(object sender, EventArgs e)
    {
    }
#endregion
}
