/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Common/PopUpChangeShutterType.aspx (174_part/src/PopUpChangeShutterType.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_Common_PopUpChangeShutterType
{
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTitle;
    protected global::System.Web.UI.WebControls.Literal LiteralOldShutterTyp;
    protected global::System.Web.UI.WebControls.ListBox ListBoxShutterType;
}
