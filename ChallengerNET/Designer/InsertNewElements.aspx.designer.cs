/// <summary>
/// The controls 030_ASP/src/InsertNewElements.aspx declares that its code-behind uses (no designer
/// file in the tree).
/// </summary>
public partial class Panels_Computer_Assistants_InsertElement_InsertNewElements
{
    protected global::System.Web.UI.WebControls.HiddenField InsertNewElementsHiddenMap;

    protected global::System.Web.UI.WebControls.HiddenField InsertNewElementsHiddenPosX;

    protected global::System.Web.UI.WebControls.HiddenField InsertNewElementsHiddenPosY;

    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonBack;

    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderCards;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivInsertTalriLinDevices;

    protected global::System.Web.UI.WebControls.PlaceHolder NewTalriLinDevices;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAlreadyFoundDevicesNavigation;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl BtnShowAllDevices;

    protected global::System.Web.UI.WebControls.PlaceHolder FoundDevices;
}
