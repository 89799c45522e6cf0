/*
 * Keeps one tab of a tab strip highlighted. ButtonSelected's Text holds the ID of the selected
 * LinkButton. On the first request Page_Load defaults it to LinkButtonTabControl0 and calls
 * SetActiveTab, which restyles the sibling links, marks the matching one selected and raises
 * OnTabChanged. ButtonSelectedTab_OnClick reruns SetActiveTab for the clicked button.
 */
using System;
using System.Collections.Generic;

using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
/// Group Tabs
/// </summary>
public partial class UserControls_Config_ConfigTabsControl : System.Web.UI.UserControl
{
    private List<String> tabIds;
    private String tabIdSelected;

    #region EVENTS
    
    //-----------------------------------------
    protected void Page_Load(object sender, EventArgs e)
    {
        

        //INIT
        if (!IsPostBack)
        {
            // Looked up by ID; btn is assumed to be non-null.
            Button btn = (Button)PlaceHolderTabsComtrol.FindControl(ButtonSelected.ID);

            // Empty text means no tab has been chosen yet, so the first tab becomes the default.
            if (btn.Text == null || btn.Text == "")
            {
                btn.Text = "LinkButtonTabControl0";
            }
            SetActiveTab(btn);
        }
    }

    #endregion



    //-----------------------------------------
    protected void ButtonSelectedTab_OnClick(object sender, EventArgs e)
    {
        Control ctl = (Control)sender;

        if (ctl.ID != null)
        {
            Button btn = (Button)ctl;

            SetActiveTab(btn);
        }
    }

    //-----------------------------------------
    private void SetActiveTab(Button selectedButtonTabControl)
    {

        foreach (Control c in selectedButtonTabControl.Parent.Controls)
        {
            // Siblings are matched by runtime type name against LinkButtonTabControl0 and must
            // have an ID, so other controls in the same parent are left alone.
            if (c.GetType().ToString() == LinkButtonTabControl0.GetType().ToString() && c.ID != null)
            {
                LinkButton tab = (LinkButton)c;

                if (tab.ID == selectedButtonTabControl.Text)
                {
                    tab.CssClass = "ibTabGroup selected";

                    //Se llama aquí para forzar a que se ejecute con el último evento del tab
                    OnTabChanged(new EventArgs());
                }
                else
                {
                    // IDs shorter than 12 characters are skipped, which keeps Substring(0, 12)
                    // from throwing. Matching links get "noText" added when their caption is
                    // empty.
                    if (tab.ID.Length > 11)
                    {
                        if (tab.ID.Substring(0, 12) == "LinkButtonTa")
                        {
                            if (tab.Text == null || tab.Text == "")
                            {
                                tab.CssClass = "ibTabGroup noText";
                            }
                            else
                            {
                                tab.CssClass = "ibTabGroup";
                            }
                        }
                    }
                }
            }
        }
    }
}
