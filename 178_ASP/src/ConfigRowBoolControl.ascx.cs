/*
 * Displays a titled yes/no setting row, where a Title and Subtitle set by the host replace the
 * literals' text on each load and BoolValue reads and writes the value held by the inner Bool
 * control.
 */
using System;
using InterfacesAndClasses;
using InterfacesAndClasses2;

public partial class UserControls_Config_ConfigRowBoolControl : System.Web.UI.UserControl
{
    private string _title;
    private string _subtitle;
    private string _useProfiles;

    /// <summary>
    /// An empty or null value leaves the text the markup put in the literal.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(Title))
        {
            LiteralTitle.Text = Title;
        }

        if (!string.IsNullOrEmpty(Subtitle))
        {
            LiteralSubtitle.Text = Subtitle;
        }
    }

    public string Title
    {
        get { return _title; }
        set { _title = value; }
    }

    public string Subtitle
    {
        get { return _subtitle; }
        set { _subtitle = value; }
    }

    public string UseProfiles
    {
        get { return _useProfiles; }
        set { _useProfiles = value; }
    }

    /// <summary>
    /// Holds no field of its own and passes straight through to the Bool child control.
    /// </summary>
    public bool BoolValue
    {
        get { return Bool.BoolValue; }
        set { Bool.BoolValue = value; }
    }

    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile) Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax) Context.ApplicationInstance; }
    }
}
