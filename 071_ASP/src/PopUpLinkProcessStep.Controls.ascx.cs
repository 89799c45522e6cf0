/*
 * Declares the server controls for a pop-up user control: a title, a text box, a drop-down of
 * existing entries, an optional time-out input, save and discard buttons, and a blocking panel.
 * The partial class is completed by the code-behind, which reads and writes these fields.
 */
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Processes;

public partial class Panels_Computer_Assistants_SetProcess_PopUpLinkProcessStep : System.Web.UI.UserControl {
    /// <summary>
    /// Shown and hidden together with PopUpSimple by the PopUpVisible setter, so it covers the page
    /// only while the pop-up is open.
    /// </summary>
    protected System.Web.UI.WebControls.Panel ContentBlocker;
    protected System.Web.UI.WebControls.Label PopUpTitle;
    protected System.Web.UI.WebControls.Label DescriptionLabel;
    protected System.Web.UI.WebControls.TextBox InputTextbox;
    protected System.Web.UI.WebControls.Panel TextBoxPanel;
    protected System.Web.UI.WebControls.Label DescriptionLabel1;
    /// <summary>
    /// Filled by SetDropdownItems with fixed entries followed by one entry per process step.
    /// </summary>
    protected System.Web.UI.WebControls.DropDownList DropDownChooseExisting;
    protected System.Web.UI.WebControls.Panel DropDownPanel;
    protected System.Web.UI.WebControls.Label TimeOutLabel;
    protected System.Web.UI.WebControls.TextBox TimeOutTextBox;
    /// <summary>
    /// Visible only when the drop-down is built with the time-out flag set.
    /// </summary>
    protected System.Web.UI.WebControls.Panel TimeOutPanel;
    
    /// <summary>
    ///SaveClicked コントロール。
    /// </summary>
    /// <remarks>
    ///自動生成されたフィールド。
    ///変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx SaveClicked;
    
    /// <summary>
    ///DiscardClicked コントロール。
    /// </summary>
    /// <remarks>
    ///自動生成されたフィールド。
    ///変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx DiscardClicked;
    
    /// <summary>
    ///PopUpSimple コントロール。
    /// </summary>
    /// <remarks>
    ///自動生成されたフィールド。
    ///変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    /// </remarks>
    protected System.Web.UI.WebControls.Panel PopUpSimple;
}
