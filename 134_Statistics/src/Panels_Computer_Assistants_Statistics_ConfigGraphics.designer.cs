using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Statistics_ConfigGraphics
{
	/// <summary>
	/// SelectedFileForUploadHiddenField control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.HiddenField SelectedFileForUploadHiddenField;
	
	/// <summary>
	/// TextBoxDescription control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
	
	/// <summary>
	/// ConfigRowDescription control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Config_ConfigRowControl ConfigRowDescription;
	
	/// <summary>
	/// TextBoxInterval control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.TextBox TextBoxInterval;
	
	/// <summary>
	/// ConfigRowInterval control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Config_ConfigRowControl ConfigRowInterval;
	
	/// <summary>
	/// Prg control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Config_PrgEditControl Prg;
	
	/// <summary>
	/// ConfigRowPrg control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Config_ConfigRowControl ConfigRowPrg;
	
	/// <summary>
	/// ImageCurrentBackground control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.Image ImageCurrentBackground;
	
	/// <summary>
	/// FileUpload control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.FileUpload FileUpload;
	
	/// <summary>
	/// ButtonUploadFile control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.Button ButtonUploadFile;
	
	/// <summary>
	/// ButtonUpdate control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.Button ButtonUpdate;
	
	/// <summary>
	/// LabelUpload control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.Label LabelUpload;
	
	/// <summary>
	/// RegularExpressionValidator1 control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.RegularExpressionValidator RegularExpressionValidator1;
	
	/// <summary>
	/// ConfigRowBackground control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Config_ConfigRowControl ConfigRowBackground;
	
	/// <summary>
	/// TextBoxHeight control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.TextBox TextBoxHeight;
	
	/// <summary>
	/// ConfigRowheight control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Config_ConfigRowControl ConfigRowheight;
	
	/// <summary>
	/// TextBoxWidth control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.TextBox TextBoxWidth;
	
	/// <summary>
	/// ConfigRowWidth control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Config_ConfigRowControl ConfigRowWidth;
	
	/// <summary>
	/// TextBoxFilename control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.TextBox TextBoxFilename;
	
	/// <summary>
	/// ConfigRowFilename control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Config_ConfigRowControl ConfigRowFilename;
	
	/// <summary>
	/// TextBoxFTPPath control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.TextBox TextBoxFTPPath;
	
	/// <summary>
	/// TextBoxFTPUsername control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.TextBox TextBoxFTPUsername;
	
	/// <summary>
	/// TextBoxFTPPassword control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.TextBox TextBoxFTPPassword;
	
	/// <summary>
	/// FTPStatusLabel control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::System.Web.UI.WebControls.Label FTPStatusLabel;
	
	/// <summary>
	/// ConfigRowFtp control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Config_ConfigRowControl ConfigRowFtp;
	
	/// <summary>
	/// ButtonDelete control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Button ButtonDelete;
	
	/// <summary>
	/// ConfigRowDelete control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Config_ConfigRowControl ConfigRowDelete;
	
	/// <summary>
	/// GraphicTab control.
	/// </summary>
	/// <remarks>
	/// Auto-generated field.
	/// To modify move field declaration from designer file to code-behind file.
	/// </remarks>
	protected global::UserControls_Config_ConfigTabControl GraphicTab;
}
