/*
 * Wraps a row that shows a key name and subtitle next to a boolean toggle, passing each property
 * straight through to its child controls; its only own state is KeyForSaving, an HBKey it just
 * holds for whoever sets it.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData.Controls.Identity;

public partial class Panels_Computer_Assistants_IdentityManagement_TokenAssociationControl : System.Web.UI.UserControl
{
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    public string KeyName
    {
        get { return SubRowTokenAssociation.Title; }
        set { SubRowTokenAssociation.Title = value; }
    }

    public string SubTitle
    {
        get { return SubRowTokenAssociation.Subtitle; }
        set { SubRowTokenAssociation.Subtitle = value; }
    }

    public bool Assosiated
    {
        get { return BoolAssosiated.BoolValue; }
        set { BoolAssosiated.BoolValue = value; }
    }

    public HBKey KeyForSaving { get; set; }
}
