/*
 * Lets the user pick an icon from the house base icon folder through a jQuery image-picker
 * drop-down, and upload new icons into that folder. LoadIcons fills PlaceHolderIcons with one
 * option element per unique valid icon name from SmartIconHelper, each showing a 32x32 thumbnail.
 * The startup script copies the picked option's text into the SelectedImage hidden field, which
 * GetMyValue returns. The initial picture comes from the "picture" query parameter or from
 * DefaultPicture, and both rebuild the list. Choosing a file clicks ButtonUploadFile, whose
 * handler validates the file, saves it and reloads the list.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using System.Linq;

public class UserControls_ImageChooser : System.Web.UI.UserControl
{
    protected HiddenField SelectedImage;
    protected PlaceHolder PlaceHolderIcons;
    protected HtmlGenericControl DivPictures;
    protected Label LabelHelpAddress;
    protected FileUpload FileUpload;
    protected Button ButtonUploadFile;
    protected Label LabelUpload;
    protected RegularExpressionValidator RegularExpressionValidator1;

    new protected DefaultProfile Profile
    {
        get { return (DefaultProfile)base.Context.Profile; }
    }

    new protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)HttpContext.Current.ApplicationInstance; }
    }

    /// <summary>
    /// Passed to SmartIconHelper.GetIconListFromHouseBase when building the list; set from the
    /// query string or DefaultPicture.
    /// </summary>
    private string _picture = null; // use property

    public string DefaultPicture
    {
        set
        {
            _picture = value;

            LoadIcons();

            // Quotes are stripped the same way LoadIcons strips option values, so the stored value
            // matches an option.
            SelectedImage.Value = value.Replace("\"", string.Empty);
        }
    }

    public string SelectedIcon = "";

    /// <summary>
    /// Get selected icon
    /// </summary>
    /// <returns></returns>
    public string GetMyValue()
    {
        return SelectedImage.Value;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!String.IsNullOrEmpty(Request.QueryString["picture"]))
        {
            _picture = Visi2Helper.UrlDecode(Request.QueryString["picture"]);
        }

        LoadIcons();

        ScriptManager scriptManager = ScriptManager.GetCurrent(Page);

        //Adding the jquery file
        ScriptReference scriptReferenceJQuery = new ScriptReference();
        // The script reference is added only when the page has a ScriptManager; the startup script
        // below is registered either way.
        scriptReferenceJQuery.Path = Page.ResolveUrl("~/scripts/image-picker/image-picker.min.js?rev16382");
        if (scriptManager != null)
        {
            scriptManager.Scripts.Add(scriptReferenceJQuery);
        }

        // The selected callback stores the option's visible text, which is the icon name, in the
        // hidden field on every change.
        ScriptManager.RegisterStartupScript(this, GetType(), "imagepicker", "$('.image-picker').imagepicker({"
                                                                + "hide_select: true,"
                                                                + "show_label: false,"
                                                                + "selected: function(e,o){"
                                                                    + "$('#" + SelectedImage.ClientID + "').val($('.image-picker').find(':selected').text())"
                                                                + "}"
                                                                + "});", true);

        // call button upload click event when the user has clicked on file to upload
        FileUpload.Attributes["onchange"] = "document.getElementById('" + ButtonUploadFile.ClientID + "').click();";
    }

    /// <summary>
    /// Load all icon images from altavio folder and display in panel
    /// </summary>
    private void LoadIcons()
    {
        List<string> icons = SmartIconHelper.GetIconListFromHouseBase(_picture);

        // remove dublicates
        List<string> uniqueIcons = new List<string>();

        // Clearing first lets this run repeatedly (Page_Load, DefaultPicture, after upload)
        // without duplicating options.
        PlaceHolderIcons.Controls.Clear();

        int iconCount = 0;

        // Blank entries and the literal two-quote string are skipped. Duplicates are detected
        // after quotes are stripped, so "\"a.png\"" and "a.png" yield one option.
        foreach(string icon in icons.Where(icon=> !string.IsNullOrWhiteSpace(icon) && icon != "\"\""))
        {
            string smallIcon = icon.Replace("\"", string.Empty);

            if (!uniqueIcons.Contains(smallIcon))
            {
                uniqueIcons.Add(smallIcon);

                iconCount++;

                // The pattern tests only the last character. A name whose final character is not a
                // letter, digit, word character, "-", "." or "$" gets no option.
                if (!Regex.IsMatch(smallIcon, "[^A-Z0-9\\w-.$]$")) // Regex requirement for filenames
                {
                    // The thumbnail path is HouseBasePath\Ressources\Icons\name, URL-encoded into
                    // the query string.
                    string thumbnailSource = "/Visi2/_Library/CreateThumbnail.aspx?path=" + Visi2Helper.UrlEncode(Path.Combine(Visi2Helper.HouseBasePath, "Ressources", "Icons", smallIcon)) + "&Width=32&Height=32";

                    // dropdown menu item
                    var dropDownMenu = new LiteralControl();
                    // The name is HTML-encoded because it is placed inside single-quoted
                    // attributes and the option text.
                    string encodedIcon = HttpUtility.HtmlEncode(smallIcon);
                    dropDownMenu.Text = "<option title='" + encodedIcon + "' data-img-label='" + encodedIcon + "' data-img-src='" + HttpUtility.HtmlEncode(thumbnailSource) + "' value='" + encodedIcon + "'>" + encodedIcon + "</option>";
                    PlaceHolderIcons.Controls.Add(dropDownMenu);
                }
            }
        }
    }

    /// <summary>
    /// Save image and refresh page
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void ButtonUploadClicked(object sender, EventArgs e)
    {
        if (!String.IsNullOrEmpty(FileUpload.FileName))
        {
            // The validator is run explicitly here; an invalid file returns without setting
            // LabelUpload.
            RegularExpressionValidator1.Validate();
            if (!RegularExpressionValidator1.IsValid)
            {
                return;
            }

            try
            {
                var smartIconPath = Path.Combine(Visi2Helper.HouseBasePath, "Ressources", "Icons");

                // An existing file with the same name is refused, never overwritten.
                if (File.Exists(Path.Combine(smartIconPath, FileUpload.FileName)))
                {
                    LabelUpload.Attributes["style"] = "color:red";
                    LabelUpload.Text = Resources.Resource.POPUP_ICON_MSG_ERROR_ICON_EXISTS_ALREADY;
                    return;
                }

                // The icon folder is created on first upload if missing.
                if (!Directory.Exists(smartIconPath))
                {
                    IOAccess.DirectoryCreate(smartIconPath);
                }

                FileUpload.SaveAs(Path.Combine(smartIconPath, FileUpload.FileName));

                LabelUpload.Attributes["style"] = "color:green";
                // Size is shown in whole kilobytes by integer division; for example, 1500 bytes
                // gives 1.
                LabelUpload.Text = String.Format(Resources.Resource.MSG_SUCCESS_FILE_UPLOADED + "<br />",
                                                FileUpload.PostedFile.FileName,
                                                FileUpload.PostedFile.ContentLength / 1024);

                LoadIcons();
            }
            catch (Exception ex)
            {
                // Any failure from creating the folder, saving or reloading shows the exception
                // message in red.
                LabelUpload.Attributes["style"] = "color:red";
                LabelUpload.Text = String.Format("ERROR: {0}", ex.Message);
            }
        }
        else
        {
            LabelUpload.Attributes["style"] = "color:red";
            LabelUpload.Text = Resources.Resource.MSG_ERROR_PLEASE_CHOOSE_FILE;
        }
    }
}
