using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class UserControls_Config_ApplicationStartStopControl : System.Web.UI.UserControl
{
    #region protected methods

    /// <summary>
    /// Gets called when page is loaded
    /// </summary>
    /// <param name="sender">sender</param>
    /// <param name="e">e</param>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Status is read only on the first request. After that it changes only when
        // StartStop_Click runs.
        if (!this.Page.IsPostBack) {
            UpdateStatus(true);
        }
    }

    /// <summary>
    /// Gets called when the button is clicked
    /// </summary>
    /// <param name="sender">sender</param>
    /// <param name="e">e</param>
    protected void StartStop_Click(object sender, EventArgs e)
    {
        LogicWindowsService.StartStopApplication(Application, false, _applicationPath, _applicationName, this._applicationType);
        UpdateStatus(false);
    }

    #endregion

    #region public properties

    /// <summary>
    /// path of application
    /// </summary>
    public String ApplicationPath
    {
        get { return this._applicationPath; }
        set { this._applicationPath = value; }
    }

    /// <summary>
    /// Name of aplication
    /// </summary>
    public String ApplicationName
    {
        get { return this._applicationName; }
        set { this._applicationName = value; }
    }

    /// <summary>
    /// Type of the application
    /// </summary>
    public String ApplicationType
    {
        get { return _applicationType; }
        set { _applicationType = value; }
    }

    /// <summary>
    /// Whether auto post back is enabled
    /// </summary>
    public Boolean IsAutoPostBackEnabled
    {
        get { return _isAutoPostBackEnabled; }
        set { _isAutoPostBackEnabled = value; }
    }

    #endregion

    /// <summary>
    /// Updates the status of this control
    /// </summary>
    public void UpdateStatus(Boolean first) {
        // Without an application type there is nothing to query, so the button keeps its markup
        // state.
        if (_applicationType == null || _applicationType == "") {
            return;
        }
        SetStatus(this._applicationType);
    }

    #region private/protected that may be overwritten methods

    /// <summary>
    /// Sets the status of this application according to type info
    /// </summary>
    protected virtual void SetStatus(String type) {
        // The text and visibility come from the service logic and ignore the type argument here,
        // so subclasses can override SetStatus to use it.
        StartStop.Text = LogicWindowsService.GetStartStopText(Application, false);
        StartStop.Visible = LogicWindowsService.IsStartingStopingPossible(Application, false);
    }

    #endregion

    #region private fields

    private String _applicationPath;
    private String _applicationName;
    private String _applicationType;
    private Boolean _isAutoPostBackEnabled;

    #endregion
}
