/*
 * Shows a popup that lists the icons of one house base as client-side images and lets the user
 * upload a new icon file into that house base's Icons/Big folder. Page_Load reads the house base
 * from the query string, then UpdateIcons emits one addImage script call per icon name. The upload
 * handler checks that the target path stays under the house base root and refuses files that
 * already exist. It then saves the file and rebuilds the icon list.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.IO;


public class Panels_Computer_Assistants_Common_PopUpChooseIcon : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected PlaceHolder PlaceHolderIcons;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivPictures;
    protected Label LabelHelpAddress;
    protected FileUpload FileUpload;
    protected Button ButtonUploadFile;
    protected Label LabelUpload;
    protected RegularExpressionValidator RegularExpressionValidator1;
    protected ASP.usercontrols_button_ascx ButtonOk;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Div1;
    protected ASP.usercontrols_button_ascx ButtonClose;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Div2;

    // Default Properties
    protected new System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected new ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }
    /// <summary>
    /// The house base folder name, decoded from the query string on every request. It stays null
    /// when the parameter is missing or empty, and every path built below depends on it.
    /// </summary>
    private string housebase;

    #region EventHandler
    protected void Page_Load(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(Request.QueryString[Visi2Definitions.QueryString.HouseservicesHouseBase]))
        {
            housebase = Visi2Helper.UrlDecode(Request.QueryString[Visi2Definitions.QueryString.HouseservicesHouseBase]);
        }
        // Runs on every load, postbacks included, so the icon scripts are emitted again each time.
        UpdateIcons();

        ScriptManager scriptManager = ScriptManager.GetCurrent(this.Page);
        ScriptReference myScriptReference = new ScriptReference();
        myScriptReference.Path = this.Page.ResolveUrl("~/Panels/Shared/Scripts/Common.js");
        scriptManager.Scripts.Add(myScriptReference);

        ScriptManager.RegisterStartupScript(this, base.GetType(), "InitializeHistory", "InitializeHistory();", true);

        // Key presses in the file box call the client function UploadKeyDown with the upload
        // button's client ID, so the script can find that button.
        FileUpload.Attributes["onkeydown"] = "return UploadKeyDown('" + ButtonUploadFile.ClientID + "', event);";

    }

    /// <summary>
    /// baut die Liste der Icons neu auf
    /// </summary>
    private void UpdateIcons()
    {
        List<string> ildFileNames = SmartIconHelper.GetIconListFromHouseBase(housebase);
        // Clearing first keeps a second call in the same request, as from the upload handler, from
        // adding every icon twice.
        PlaceHolderIcons.Controls.Clear();

        int j = 0;

        foreach (string i in ildFileNames)
        {
            ++j;

            // Example: base path D:\Houses, house base Villa and icon name Lamp give
            // D:\Houses\Villa\Icons/Big\Lamp_big.ild.
            string LocalPath = Path.Combine(Visi2Helper.HouseBasePath, housebase, "Icons/Big", i) + @"_big.ild";

            LiteralControl InsertButton = new LiteralControl();
            // Each value is JavaScript-string-encoded, so quotes and backslashes in names or in
            // the Windows path stay inside the single-quoted arguments.
            InsertButton.Text = @"
                    <script language=""javascript"" type=""text/javascript"">
                        addImage('" + HttpUtility.JavaScriptStringEncode(i) + @"_big',
                                 '" + HttpUtility.JavaScriptStringEncode(i) + @"',
                                 '" + HttpUtility.JavaScriptStringEncode(LocalPath) + @"');
                        //addImage('" + HttpUtility.JavaScriptStringEncode(i) + @"_small','" + HttpUtility.JavaScriptStringEncode(i) + @"');
                    </script>";

            this.PlaceHolderIcons.Controls.Add(InsertButton);
        }
    }

    protected void ButtonUploadClicked(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(FileUpload.FileName))
        {
            //Save file to server 
            try
            {
                string strPath = Path.Combine(Visi2Helper.HouseBasePath, housebase, "Icons/Big");

                // The first check requires the icon folder to resolve inside the house base root.
                // The second requires the uploaded file name to resolve inside the icon folder, so
                // a name that climbs out with .. is rejected here.
                if (!IsInsideFolder(Visi2Helper.HouseBasePath, strPath) || !IsInsideFolder(strPath, Path.Combine(strPath, FileUpload.FileName)))
                {
                    LabelUpload.Attributes["ForeColor"] = "Red";
                    LabelUpload.Text = "ERROR: Ungültiger Pfad!";
                }
                else if (File.Exists(Path.Combine(strPath, FileUpload.FileName)))
                {
                    // Existing icons are never overwritten.
                    LabelUpload.Attributes["ForeColor"] = "Red";
                    LabelUpload.Text = "Datei existiert bereits!";
                }
                else
                {
                    if (!Directory.Exists(strPath))
                    {
                        Directory.CreateDirectory(strPath);
                    }

                    FileUpload.SaveAs(Path.Combine(strPath, FileUpload.FileName));
                    LabelUpload.Attributes["ForeColor"] = "black";
                    // ContentLength / 1024 is integer division, so 3000 bytes shows as 2 Kb and
                    // anything under 1024 bytes shows 0.
                    LabelUpload.Text = "Datei erfolgreich hochgeladen: <b>" + FileUpload.PostedFile.FileName + "</b> - <b>" + FileUpload.PostedFile.ContentLength / 1024 + "</b> Kb";
                    // Page_Load built the list before this click handler ran, so rebuilding here
                    // makes the new icon appear in this response.
                    UpdateIcons();
                }
            }
            catch (Exception ex)
            {
                LabelUpload.Attributes["ForeColor"] = "Red";
                LabelUpload.Text = "ERROR: " + ex.Message;
            }
        }
        else
        {
            LabelUpload.Attributes["ForeColor"] = "Red";
            LabelUpload.Text = "Bitte eine Datei auswählen!";
        }
    }

    private static bool IsInsideFolder(string baseFolder, string path)
    {
        // A trailing separator is forced onto the root, so D:\Houses\Villa does not match
        // D:\Houses\VillaX. An empty base falls back to the current directory. A path equal to the
        // root itself lacks the trailing separator and returns false.
        string root = Path.GetFullPath(string.IsNullOrEmpty(baseFolder) ? "." : baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string full = Path.GetFullPath(path);
        return full.StartsWith(root, StringComparison.OrdinalIgnoreCase);
    }
    #endregion

}
