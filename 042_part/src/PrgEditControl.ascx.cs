/*
 * An editor for program text held in a text box. Save lets subscribers react first and then writes
 * the text under FileName through the daemon access. Start hands the current text to File.Execute.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

using InterfacesAndClasses;

public partial class UserControls_Config_PrgEditControl : System.Web.UI.UserControl
{

    #region -------------------------------------------------------- public events

    public event EventHandler<EventArgs> SaveConfig;

    #endregion

    #region -------------------------------------------------------- public properties

    public bool Started
    {
        get
        {
            // A missing entry reads as not started.
            if (ViewState["ACTIVE"] == null)
            {
                return false;
            }
            else
            {
                return Convert.ToBoolean(ViewState["ACTIVE"]);
            }
        }
        set { ViewState["ACTIVE"] = value; }
    }

    public String FileName
    {
        get { return ViewState["FILENAME"] as String; }
        set
        {
            ViewState["FILENAME"] = value;
            // Also puts the name into the text box, so the editor holds the file name until other
            // text is entered.
            TextBoxPrg.Text = value;
        }
    }

    public void Save()
    {
        // SaveConfig handlers run before the write, so any change they make to the text box is
        // saved.
        if (SaveConfig != null)
        {
            SaveConfig(this, EventArgs.Empty);
        }

        BackBone.DataManager.DaemonAccess.saveConfigString(FileName, TextBoxPrg.Text);
    }

    public void Start()
    {
        // Runs the current text box content, whether or not it has been saved.
        File.Execute(TextBoxPrg.Text);
    }

    #endregion
}
