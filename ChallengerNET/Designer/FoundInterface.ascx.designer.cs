/// <summary>
/// The controls 008's generated class of ~/Panels/Computer/Assistants/InsertElement/FoundInterface.ascx
/// (008_ASP/src/ASP/panels_computer_assistants_insertelement_foundinterface_ascx.cs) builds.
/// </summary>
public partial class Panels_Computer_Assistants_InsertElement_FoundInterface
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DeviceImage;
    protected global::System.Web.UI.WebControls.Label LabelDisplayTitle;
    protected global::System.Web.UI.WebControls.Label LabelAddress;
    protected global::System.Web.UI.WebControls.HyperLink HyperlinkDaliFile;
    protected global::System.Web.UI.WebControls.FileUpload DocsAndToolsUpload;
    protected global::System.Web.UI.WebControls.Button ButtonUploadDocsAndTools;
    protected global::System.Web.UI.UpdatePanel UpdatePanelUploadButton;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DeviceEntry;
}
