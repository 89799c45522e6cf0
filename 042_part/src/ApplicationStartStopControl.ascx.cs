/*
 * A user control with two titles that, when its button is clicked, runs the program named in
 * FileName hidden from the command line and then logs that it ran.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class UserControls_Config_ApplicationStartStopControl : System.Web.UI.UserControl
{

    #region -------------------------------------------------------- public properties

    public String StartTitle
    {
        get { return Literal1.Text; }
        set { Literal1.Text = value; }
    }

    public String StopTitle
    {
        get { return Literal2.Text; }
        set { Literal2.Text = value; }
    }

    /// <summary>
    /// Kept in ViewState, so the path set while the page is built is still there on the postback
    /// that fires the click.
    /// </summary>
    public String FileName
    {
        get { return ViewState["FILENAME"] as String; }
        set { ViewState["FILENAME"] = value; }
    }

    #endregion

    protected void Button_OnClick(object sender, EventArgs e)
    {
        // With no file name set, a click does nothing and nothing is logged.
        if (!String.IsNullOrEmpty(FileName))
        {
            BackBone.startApplicationFromCommandLineHidden(@FileName, "");
            BackBone.callLogStore(new LogEntry("Executed Config Programm: ".addBraces()+@FileName, LogEntry.EntryType.INFO));
        }        
    }
}
