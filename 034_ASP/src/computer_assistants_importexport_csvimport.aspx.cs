/*
 * Declares the fields through which the page's code reaches the controls of assignment rows 3 to
 * 7. Each field is assigned by the matching builder of the derived page class and stays null until
 * that builder has run.
 */
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.WebControls;
using System.Web.Configuration;
using System.Data.SqlClient;
using System.Data.SqlTypes;
using LumenWorks.Framework.IO.Csv;
using System.Net.Mail;
using System.Net.Http;
using HouseBaseData;
using App_Code;

public partial class Panels_Computer_Assistants_ImportExport_CSVImport : HouseBaseData.DataAccessor
{
    /// <summary>
    /// One-row list box for row 3, without postback.
    /// </summary>
    protected System.Web.UI.WebControls.ListBox ListBoxAssignmentRow3;

    /// <summary>
    /// Row-3 attribute list box; it posts back and shares one change handler with the other four
    /// attribute list boxes.
    /// </summary>
    protected System.Web.UI.WebControls.ListBox ListBoxAssignmentAttr3;

    /// <summary>
    /// Text box nested inside div_assignment3, so it is hidden whenever that div is.
    /// </summary>
    protected System.Web.UI.WebControls.TextBox TextBoxAssignmentAttr3;

    /// <summary>
    /// Row-3 container whose inline style starts it floated left with display:none.
    /// </summary>
    protected System.Web.UI.HtmlControls.HtmlGenericControl div_assignment3;

    /// <summary>
    /// 100px suffix text box for row 3.
    /// </summary>
    protected System.Web.UI.WebControls.TextBox TextBoxAssignmentSuffix3;

    protected System.Web.UI.WebControls.ListBox ListBoxAssignmentRow4;

    protected System.Web.UI.WebControls.ListBox ListBoxAssignmentAttr4;

    protected System.Web.UI.WebControls.TextBox TextBoxAssignmentAttr4;

    protected System.Web.UI.HtmlControls.HtmlGenericControl div_assignment4;

    protected System.Web.UI.WebControls.TextBox TextBoxAssignmentSuffix4;

    protected System.Web.UI.WebControls.ListBox ListBoxAssignmentRow5;

    protected System.Web.UI.WebControls.ListBox ListBoxAssignmentAttr5;

    protected System.Web.UI.WebControls.TextBox TextBoxAssignmentAttr5;

    protected System.Web.UI.HtmlControls.HtmlGenericControl div_assignment5;

    protected System.Web.UI.WebControls.TextBox TextBoxAssignmentSuffix5;

    protected System.Web.UI.WebControls.ListBox ListBoxAssignmentRow6;

    protected System.Web.UI.WebControls.ListBox ListBoxAssignmentAttr6;

    protected System.Web.UI.WebControls.TextBox TextBoxAssignmentAttr6;

    protected System.Web.UI.HtmlControls.HtmlGenericControl div_assignment6;

    protected System.Web.UI.WebControls.TextBox TextBoxAssignmentSuffix6;

    /// <summary>
    /// Rows 4 to 7 repeat the row-3 set of five fields in the same order.
    /// </summary>
    protected System.Web.UI.WebControls.ListBox ListBoxAssignmentRow7;

    protected System.Web.UI.WebControls.ListBox ListBoxAssignmentAttr7;

    protected System.Web.UI.WebControls.TextBox TextBoxAssignmentAttr7;

    protected System.Web.UI.HtmlControls.HtmlGenericControl div_assignment7;

    /// <summary>
    /// Suffix text box for row 7, the last declared field.
    /// </summary>
    protected System.Web.UI.WebControls.TextBox TextBoxAssignmentSuffix7;
}
