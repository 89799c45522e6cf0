/// <summary>
/// The controls 031_FunctionWizard/src/CalculateControl.ascx declares, for its code-behind, whose designer file is missing.
/// </summary>
public partial class UserControls_FunctionWizard_CalculateControl
{
    protected global::System.Web.UI.WebControls.Panel addRemovePanel;
    protected global::System.Web.UI.WebControls.Panel addRemove;
    protected global::ASP.usercontrols_functionwizard_addcontrol_ascx Add;
    protected global::ASP.usercontrols_functionwizard_removecontrol_ascx Remove;
    protected global::System.Web.UI.WebControls.Panel OverPanel;
    protected global::System.Web.UI.WebControls.DropDownList CalculateDropDown;
}

/// <summary>
/// The controls 031_FunctionWizard/src/CommentControl.ascx declares, for its code-behind, whose designer file is missing.
/// </summary>
public partial class UserControls_FunctionWizard_CommentControl
{
    protected global::System.Web.UI.WebControls.Panel addRemovePanel;
    protected global::System.Web.UI.WebControls.Panel addRemove;
    protected global::ASP.usercontrols_functionwizard_addcontrol_ascx Add;
    protected global::ASP.usercontrols_functionwizard_removecontrol_ascx Remove;
    protected global::System.Web.UI.WebControls.Panel OverPanel;
    protected global::System.Web.UI.WebControls.TextBox CommentTextbox;
}

/// <summary>
/// The controls 031_FunctionWizard/src/CompareControl.ascx declares, for its code-behind, whose designer file is missing.
/// </summary>
public partial class UserControls_FunctionWizard_CompareControl
{
    protected global::System.Web.UI.WebControls.Panel addRemovePanel;
    protected global::System.Web.UI.WebControls.Panel addRemove;
    protected global::ASP.usercontrols_functionwizard_addcontrol_ascx Add;
    protected global::ASP.usercontrols_functionwizard_removecontrol_ascx Remove;
    protected global::System.Web.UI.WebControls.Panel OverPanel;
    protected global::System.Web.UI.WebControls.DropDownList DropDown;
}

/// <summary>
/// The controls 031_FunctionWizard/src/DefaultControl.ascx declares, for its code-behind, whose designer file is missing.
/// </summary>
public partial class UserControls_FunctionWizard_DefaultControl
{
    protected global::System.Web.UI.WebControls.Panel addRemovePanel;
    protected global::System.Web.UI.WebControls.Panel addRemove;
    protected global::ASP.usercontrols_functionwizard_addcontrol_ascx Add;
    protected global::ASP.usercontrols_functionwizard_removecontrol_ascx Remove;
    protected global::System.Web.UI.WebControls.Panel OverPanel;
    protected global::System.Web.UI.WebControls.Label TextBoxPrg;
    protected global::System.Web.UI.WebControls.TextBox Hint;
}

/// <summary>
/// The controls 028_part/src/ExpressionControl.ascx declares, for its code-behind, whose designer file is missing.
/// </summary>
public partial class UserControls_FunctionWizard_ExpressionControl
{
    protected global::System.Web.UI.WebControls.TextBox bordertop;
    protected global::System.Web.UI.WebControls.Label Vergleichen;
    protected global::System.Web.UI.WebControls.Panel LeftPanel;
    protected global::System.Web.UI.WebControls.TextBox Left;
    protected global::ASP.usercontrols_button_ascx exchangeBtn;
    protected global::UserControls_FunctionWizard_DefaultControl DefaultCodeBlock;
    protected global::System.Web.UI.WebControls.Panel ComparePanel;
    protected global::System.Web.UI.WebControls.DropDownList DropDown;
    protected global::System.Web.UI.WebControls.Panel PanelForSlider;
    protected global::System.Web.UI.WebControls.TextBox Right;
    protected global::System.Web.UI.WebControls.TextBox border;
}

/// <summary>
/// The controls 028_part/src/ReturnBinaryControl.ascx declares, for its code-behind, whose designer file is missing.
/// </summary>
public partial class UserControls_FunctionWizard_ReturnBinaryControl
{
    protected global::System.Web.UI.WebControls.PlaceHolder RetunPlaceHolder;
}
