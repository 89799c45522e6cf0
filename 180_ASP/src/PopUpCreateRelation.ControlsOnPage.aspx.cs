/*
 * Declares the controls of a page as fields of a partial class: an image and label for each end of
 * a relation, labelled list boxes and a boolean control grouped into table rows, a validator, and
 * two button user controls. When the page is built, ASP.NET assigns each field to the markup
 * control with the same ID.
 */
using System.Resources;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using Base;
using HouseTypeDB;

public partial class Panels_Computer_Map_PopUpCreateRelation : System.Web.UI.Page
{
    public System.Web.UI.WebControls.Image ImageSmartIconRelationFrom;

    public System.Web.UI.WebControls.Label LabelRelationFrom;

    public System.Web.UI.WebControls.Image ImageSmartIconRelationTo;

    public System.Web.UI.WebControls.Label LabelRelationTo;

    public System.Web.UI.WebControls.Label LabelWhat;

    public System.Web.UI.WebControls.ListBox ListBoxWhat;

    /// <summary>
    /// As an HtmlTableRow, the whole row, with its label and list, can be hidden at once through
    /// Visible.
    /// </summary>
    public System.Web.UI.HtmlControls.HtmlTableRow tr_what;

    public System.Web.UI.WebControls.Label LabelWhen;

    public System.Web.UI.WebControls.ListBox ListBoxWhen;

    public System.Web.UI.HtmlControls.HtmlTableRow tr_when;

    public System.Web.UI.WebControls.Label LabelLocalFunction;

    public System.Web.UI.WebControls.Label LabelLocalFunctionDesc;

    public UserControls_Config_BoolControl BoolLocalFunction;

    public System.Web.UI.HtmlControls.HtmlTableRow tr_localfunction;

    public System.Web.UI.WebControls.Label LabelAction;

    public System.Web.UI.WebControls.ListBox ListBoxAction;

    public System.Web.UI.HtmlControls.HtmlTableRow tr_action;

    /// <summary>
    /// A CustomValidator has no built-in rule, so its outcome comes only from handlers attached to
    /// it.
    /// </summary>
    public System.Web.UI.WebControls.CustomValidator cusCustom;

    public UserControls_Button ButtonSave;

    public UserControls_Button ButtonClose;
}
