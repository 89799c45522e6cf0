/*
 * Exposes a single-instance Content template that the tab's markup can set as an inner property;
 * Page_Load does no work.
 */
using System;

using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
/// A tab to be used with ConfigTabsControl
/// </summary>
public partial class UserControls_Config_ConfigTabControl : System.Web.UI.UserControl
{
    [PersistenceMode(PersistenceMode.InnerProperty)]
    [TemplateInstance(TemplateInstance.Single)]
    public ITemplate Content { get; set; }

    //-----------------------------------------
    protected void Page_Load(object sender, EventArgs e)
    {

    }
}
