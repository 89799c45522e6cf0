/*
 * Renders one discovered gateway interface with its image, title and address, plus an optional
 * link to a tool file kept in the interface's $DocsAndTools folder under HouseBasePath.
 * InitDocsAndTools scans that folder and links the first .wdc2s file through File.aspx. The upload
 * handler saves a posted file into the folder and reruns InitDocsAndTools, so a new file shows in
 * the same response. HbInterface must be set before either runs. Errors in Page_Load are
 * swallowed, and upload errors appear as a browser alert.
 */
using System;
using System.IO;
using HouseBaseData;
using HouseBaseData.Interface;
using WebSocketSharp;

/// <summary>
/// Steuerelementklasse für die Anzeige eines gefundenen Interfaces.
/// </summary>
public partial class Panels_Computer_Assistants_InsertElement_FoundInterface : System.Web.UI.UserControl
{
    /// <summary>
    /// Anzuzeigendes Interface.
    /// </summary>
    public HBZalsazoGatewayInterface HbInterface { get; set; }

    /// <summary>
    /// Die Seite wird geladen.
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Everything is filled only on the first request, not on postbacks such as the upload.
        if(!IsPostBack) 
        {
            try
            {
                DeviceEntry.Attributes["data-InterfaceName"] = HbInterface.EntryName;
                DeviceEntry.Attributes["data-GatewayName"] = HbInterface.EntryName;
                // Passing an empty type makes the switch take its default branch.
                string imgPath = GetImageBasedOnType("");
                if(string.IsNullOrWhiteSpace(imgPath))
                    DeviceImage.Attributes["class"] = DeviceImage.Attributes["class"] + " tmi-gear1 font-40 pl-2";
                else
                    DeviceImage.Attributes["style"] = DeviceImage.Attributes["style"] + " background-image: url('" + imgPath + "');";

                // Falls back to EntryName when DisplayName is null or empty; this IsNullOrEmpty is
                // the WebSocketSharp string extension.
                LabelDisplayTitle.Text = !HbInterface.DisplayName.IsNullOrEmpty() ? HbInterface.DisplayName : HbInterface.EntryName;
                LabelAddress.Text = !HbInterface.Address.IsNullOrEmpty() ? HbInterface.Address : string.Empty;

                InitDocsAndTools();
            }
            catch
            {

            }
        }
    }

    private string GetImageBasedOnType(string deviceType)
    {
        switch (deviceType.ToLower())
        {
            case "philipshue":
                {
                    return "/Visi2/img/Integrate/Gateway/PhilipsHue.png";
                }
            default:
                {
                    return "/Visi2/img/Integrate/Gateway/Unknown.png";
                }
        }
    }

    private void InitDocsAndTools()
    {
        // The link starts hidden on every call, so it stays hidden unless a matching file is
        // found, including after an upload.
        HyperlinkDaliFile.Visible = false;
        string docsAndToolsPath = Path.Combine(HbInterface.HouseBasePath, "$DocsAndTools");
        if (Directory.Exists(docsAndToolsPath))
        {
            // The extension is compared in lower case, so matching ignores case. The first match
            // in GetFiles order wins and the loop stops.
            foreach (var filePath in Directory.GetFiles(docsAndToolsPath))
            {
                FileInfo fileInfo = new FileInfo(filePath);

                //DALI
                if (fileInfo.Extension.ToLower().Equals(".wdc2s"))
                {
                    HyperlinkDaliFile.Text = fileInfo.Name;
                    // The File parameter carries a URL-encoded path built from a leading backslash
                    // and Interface\EntryName\$DocsAndTools\file name.
                    HyperlinkDaliFile.NavigateUrl = (this.Page.ResolveClientUrl("~/_Library/File.aspx")) + "?File=\\" + Visi2Helper.UrlEncode(Path.Combine("Interface", HbInterface.EntryName, "$DocsAndTools", fileInfo.Name));
                    HyperlinkDaliFile.Target = "_blank";
                    HyperlinkDaliFile.Visible = true;
                    break;
                }
            }
        }
    }

    protected void ButtonUploadDocsAndToolsClicked(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(DocsAndToolsUpload.FileName))
        {
            try
            {
                string docsAndToolsPath = Path.Combine(HbInterface.HouseBasePath, "$DocsAndTools");
                if (!Directory.Exists(docsAndToolsPath))
                {
                    IOAccess.DirectoryCreate(docsAndToolsPath);
                }
                // GetFileName drops any directory part the client sent with the file name.
                string fileName = Path.GetFileName(DocsAndToolsUpload.FileName);
                if (string.IsNullOrEmpty(fileName))
                {
                    return;
                }
                // The resolved target must lie directly in the docs folder. If its directory
                // differs after normalisation, compared without regard to case, the upload is
                // silently dropped.
                string targetPath = Path.GetFullPath(Path.Combine(docsAndToolsPath, fileName));
                if (!string.Equals(Path.GetDirectoryName(targetPath), Path.GetFullPath(docsAndToolsPath), StringComparison.OrdinalIgnoreCase))
                {
                    return;
                }

                // SaveAs replaces any existing file of the same name.
                DocsAndToolsUpload.PostedFile.SaveAs(targetPath);
                DocsAndToolsUpload.PostedFile.InputStream.Dispose();
                DocsAndToolsUpload.Dispose();

                // Rescans the folder so the link reflects the file just uploaded.
                InitDocsAndTools();
            }
            catch (Exception)
            {
                // Any failure while creating the folder or saving shows a German alert in the
                // browser; the page itself still renders.
                Page.ClientScript.RegisterStartupScript(GetType(), "DocsAndToolsUploadFailed", "alert('Die Datei konnte nicht hochgeladen werden.');", true);
            }
        }
    }
}
