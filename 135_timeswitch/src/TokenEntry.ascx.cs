/*
 * Holds the display data for one token entry: its name, active flag, expiration timestamp, expired
 * flag and a control id. Each value is stored in a public field, with a matching property that
 * sets it directly. ControlId can only be written through its property.
 */
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

using System.Web.Configuration;
using Newtonsoft.Json;

public partial class Panels_Computer_Assistants_IdentityManagement_TokenEntry : System.Web.UI.UserControl
{
    public string _tokenName;
    public bool _isActive;
    public string _expirationTimestamp;
    public bool _isExpired;
    public string _controlId;

    public string ControlId
    {
        set => _controlId = value;
    }

    public string TokenName
    {
        set { _tokenName = value; }
        get { return _tokenName; }
    }

    public bool IsActive
    {
        set { _isActive = value; }
        get { return _isActive; }
    }

    public string ExpirationTimestamp
    {
        set { _expirationTimestamp = value; }
        get { return _expirationTimestamp; }
    }

    public bool IsExpired
    {
        set { _isExpired = value; }
        get { return _isExpired; }
    }
}
