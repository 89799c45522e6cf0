/*
 * One tab of a configuration page, with a tab caption, a title and a templated content area. Once
 * OnInit has placed the template into ContentPlaceHolder, a child program editor with ID
 * "ConfigElement" can be reached through ConfigElement, and Save forwards to that child.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

using InterfacesAndClasses;


public partial class UserControls_Config_ConfigTabControl : System.Web.UI.UserControl
{
    ITemplate contentTemplate;

    #region -------------------------------------------------------- public events

    #endregion

    #region -------------------------------------------------------- public properties

    [PersistenceMode(PersistenceMode.InnerProperty)]
    [TemplateInstance(TemplateInstance.Single)]
    public ITemplate Content
    {
        set { contentTemplate = value; }
    }

    public String Tab
    {
        get { return TabLabel.Text; }
        set { TabLabel.Text = value; }
    }

    public String Title
    {
        get { return TitleLabel.Text; }
        set { TitleLabel.Text = value; }
    }

    public UserControls_Config_PrgEditControl ConfigElement
    {
        // Returns null when no child has that ID or when the child is not a program editor
        // control.
        get { return ContentPlaceHolder.FindControl("ConfigElement") as UserControls_Config_PrgEditControl; }
    }

    /// <summary>
    /// Passes straight through to the base ID.
    /// </summary>
    public new String ID
    {
        get { return base.ID; }
        set
        {
            base.ID = value;
        }
    }

    #endregion

    #region -------------------------------------------------------- protected events

    protected override void OnInit(EventArgs e)
    {
        base.OnInit(e);

        if (contentTemplate != null)
            contentTemplate.InstantiateIn(ContentPlaceHolder);
    }

    #endregion

    #region -------------------------------------------------------- public methods

    public void Save()
    {
        UserControls_Config_PrgEditControl ConfigElement = this.ContentPlaceHolder.FindControl("ConfigElement") as UserControls_Config_PrgEditControl;

        // A tab without such an editor saves nothing.
        if (ConfigElement != null)
            ConfigElement.Save();
    }

    #endregion

}
