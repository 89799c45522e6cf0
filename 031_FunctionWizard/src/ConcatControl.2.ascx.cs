/*
 * Hosts add and remove controls for a token without editing it: init hands the token and its
 * parent to them, and load shows the add/remove panel with add hidden only on a postback whose
 * session LastControlId equals this control's client id, keeping it hidden otherwise.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using FunctionWizard;
using HouseBaseData;
using VBScriptParser;
using VBScriptParser.ParserLogic;

public partial class UserControls_FunctionWizard_ConcatControl : System.Web.UI.UserControl, FunctionWizard.IFunctionWizardControl
{
    protected void Page_Init(object sender, EventArgs e)
    {
        Add.ParentToken = ParentToken;
        Add.Token = Token;

        Remove.ParentToken = ParentToken;
        Remove.Token = Token;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            addRemove.Visible = false;
        }

        if (IsPostBack && Session["LastControlId"].ToString() == this.ClientID)
        {
            addRemove.Visible = true;
            Add.Visible = false;
        }
        else
        {
            addRemove.Visible = false;
        }
    }

    public VBToken Token { get; set; }
    public VBToken ParentToken { get; set; }
}
