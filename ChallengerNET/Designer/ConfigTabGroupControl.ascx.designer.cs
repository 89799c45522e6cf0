/// <summary>
/// The control declarations of ~/Panels/Computer/Assistants/Groups/ConfigTabGroupControl.ascx (002's
/// markup), which has no designer file: the controls its code-behind uses.
/// </summary>
public partial class Panels_Computer_Assistants_Groups_ConfigTabGroupControl
{
    protected global::UserControls_Config_ConfigTabControl ConfigTabGroup;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldIndex;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldNew;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldShouldUpdate;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldShouldSave;
    protected global::System.Web.UI.WebControls.Panel LabelContainer1;
    protected global::System.Web.UI.WebControls.Panel LabelContainer2;
    protected global::System.Web.UI.WebControls.Panel LabelContainer3;
    protected global::System.Web.UI.WebControls.Panel LabelContainer4;
    protected global::System.Web.UI.WebControls.Panel LabelContainer5;
    protected global::System.Web.UI.WebControls.Panel LabelContainer6;
    protected global::System.Web.UI.WebControls.Panel LabelContainer7;
    protected global::System.Web.UI.WebControls.Panel LabelContainer8;
    protected global::System.Web.UI.WebControls.Panel LabelContainer9;
    protected global::UserControls_Button Delete1;
    protected global::UserControls_Button Delete2;
    protected global::UserControls_Button Delete3;
    protected global::UserControls_Button Delete4;
    protected global::UserControls_Button Delete5;
    protected global::UserControls_Button Delete6;
    protected global::UserControls_Button Delete7;
    protected global::UserControls_Button Delete8;
    protected global::UserControls_Button Delete9;
    protected global::System.Web.UI.WebControls.Panel AddControl;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivEntriesNone;
    protected global::System.Web.UI.WebControls.PlaceHolder EntriesPlaceholder;
    protected global::UserControls_Config_ConfigRowEmptyControl Navigation;
    protected global::UserControls_Button ButtonLeft;
    protected global::UserControls_Button ButtonRight;
    protected global::Panels_Computer_PopUps_PopUpOneTextBox PopUpNewGroupEntry;
    protected global::Panels_Computer_PopUps_PopUpDisplayReferences ReferancePopUp;
}
