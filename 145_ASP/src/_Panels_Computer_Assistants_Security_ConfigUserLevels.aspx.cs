/*
 * Drives page setup by calling a fixed series of header loader methods, one after another,
 * whenever the page loads.
 */
using System;

using System.Xml.Xsl;
using System.Xml.XPath;

using System.Web.Mail;


using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_Security_ConfigUserLevels : System.Web.UI.Page
{
    /// <summary>
    /// Nothing checks IsPostBack, so all eleven loaders run on the first request and again on every
    /// postback.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        LoadControlObjectsHeaderVideo();
        LoadControlObjectsHeaderInfoPanel();
        LoadControlObjectsHeaderSystem();
        LoadControlObjectsHeaderInterfaces();
        LoadControlObjectsHeaderDevices();
        LoadControlObjectsHeaderFunctions();
        LoadControlObjectsHeaderDataCollecting();
        LoadControlObjectsHeaderWorkflow();
        LoadControlObjectsHeaderSecurityLevel();
        LoadControlObjectsHeaderExternReport();
        // The loader without a section suffix runs last, after the ten section-specific ones.
        LoadControlObjectsHeader();
    }
}
