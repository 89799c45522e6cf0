using System;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
/// A horizontal row containing a content control and allows to set a title and a subtitle
/// </summary>
public partial class UserControls_Config_ConfigRowControl : System.Web.UI.UserControl
{
    #region GLOBAL VARIABLES

    /// <summary>
    /// A plain field, so its value is not kept in view state across postbacks.
    /// </summary>
    int rowDisplays;
    #endregion

    //-----------------------------------------
    protected void Page_Load(object sender, EventArgs e)
    {
    }
    #region PROPERTIES
    public int RowDisplays
    {
        get { return rowDisplays; }
        set { rowDisplays = value; }
    }

    public String Title { get; set; }

    public String Subtitle { get; set; }

    /// <summary>
    /// Single-instance template, so controls inside it can be reached directly by ID from the page.
    /// </summary>
    [PersistenceMode(PersistenceMode.InnerProperty)]
    [TemplateInstance(TemplateInstance.Single)]
    public ITemplate Content { get; set; }
    #endregion
}
