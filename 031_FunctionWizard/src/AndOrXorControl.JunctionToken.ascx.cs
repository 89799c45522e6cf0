/*
 * Shows the junctor of a junction token in a label and, during init, hands the token and its
 * parent to the nested add and remove controls so both work on this node. On load the add/remove
 * panel appears only on a postback whose session LastControlId matches this control's client id,
 * and even then the add control stays hidden.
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

public partial class UserControls_FunctionWizard_AndOrXorControl : System.Web.UI.UserControl, FunctionWizard.IFunctionWizardControl
{
    protected void Page_Init(object sender, EventArgs e)
    {
        this.AndOrXor.Text = ((Junction)Token).Junctor.ToString();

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
