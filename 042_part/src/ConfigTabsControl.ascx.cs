/*
 * A container for configuration tabs that keeps a list of started tab IDs. OnInit prunes IDs that
 * no longer resolve. On save or start it walks the list and calls Save on each tab or Start on
 * each tab's editor, and a save ends by running the cancel handler.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class UserControls_Config_ConfigTabsControl : System.Web.UI.UserControl
{

    #region --------------------------------------------------- public properties

    public int ChoosenLanguage
    {
        get
        {
            // FlagChoice must hold an integer string; an empty value makes Convert.ToInt32 throw
            // FormatException.
            return Convert.ToInt32(FlagChoice.Value);
        }
        set
        {
            FlagChoice.Value = value.ToString();
        }
    }

    public String CancelRedirect
    {
        get { return ViewState["CALL_ON_CANCEL"] as String; }
        set { ViewState["CALL_ON_CANCEL"] = value; }
    }

    #endregion

    #region --------------------------------------------------- public methods

    #endregion

    #region --------------------------------------------------- private events

    protected override void OnInit(EventArgs e)
    {
        // Removing the ID at x shifts the next ID into slot x, so x-- checks that slot again. With
        // a, b and c where b is missing, b is removed, x drops back to 0, and the next pass checks
        // c.
        for (int x = 0; x < StartedObjectCollection.Count; x++)
        {
            if (this.FindControl(StartedObjectCollection[x]) == null)
            {
                StartedObjectCollection.Remove(StartedObjectCollection[x]);
                x--;
            }
        }
    }

    protected void SaveButton_Click(object sender, EventArgs e)
    {
        foreach (String ObjectId in StartedObjectCollection)
        {
            if (this.FindControl(ObjectId) != null)
            {
                UserControls_Config_ConfigTabControl ConfigElement = this.FindControl(ObjectId) as UserControls_Config_ConfigTabControl;

                ConfigElement.Save();
            }
        }

        // Direct calls with a null sender or null arguments only save; a real click also leaves
        // through the cancel path.
        if (sender !=null && e != null)
        {
            CancelButton_Click(sender, e);
        }
    }

    protected void CancelButton_Click(object sender, EventArgs e)
    {
        WebTool.CallerClickEvent(this, sender, e);
    }

    protected void StartButton_Click(object sender, EventArgs e)
    {
        foreach (String ObjectId in StartedObjectCollection)
        {
            if (this.FindControl(ObjectId) != null)
            {
                // Each found control is cast to ConfigTab here, and only tabs whose ConfigElement
                // is set are started.
                ConfigTab ConfigTab = this.FindControl(ObjectId) as ConfigTab;
                if (ConfigTab.ConfigElement != null)
                {
                    ConfigTab.ConfigElement.Start();
                }
            }
        }
    }

    #endregion
}
