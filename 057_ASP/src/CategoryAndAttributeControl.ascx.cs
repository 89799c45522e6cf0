using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using HouseBaseData.Controls.Identity;

public partial class Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl : System.Web.UI.UserControl
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // The confirm text embeds the attribute key, so Key must be set before this control's
        // Page_Load runs or the message shows an empty name.
        var confirmMessage = string.Format(Resources.Resource.CONFIG_IDENTITY_CONFIRM_DELETE_ATTRIBUTE, Key);
        // The appended script returns false, so the server click only fires after altavioConfirm
        // re-triggers it; this appends on every load, so it must stay the only writer.
        DeleteEntry.OnClientClick += $"altavioConfirm(this, '{Visi2Helper.UrlEncode(confirmMessage)}'); return false;";
    }

    /// <summary>
    /// Raised only from the delete button; the parent removes the attribute and rebuilds the rows.
    /// </summary>
    public event EventHandler DeleteClicked;

    public string SubTitle
    {
        set { ((UserControls_Config_ConfigRowControl)EntryRow).Subtitle = value; }
    }

    /// <summary>
    /// Key is stored as the row title, so renaming the title renames the attribute key seen by the
    /// parent.
    /// </summary>
    public string Key
    {
        get { return ((UserControls_Config_ConfigRowControl)EntryRow).Title; }
        set { ((UserControls_Config_ConfigRowControl)EntryRow).Title = value; }
    }

    public string Value
    {
        get { return EntryValue.Text; }
        set { EntryValue.Text = value; }
    }

    protected void DeleteEntry_OnClick(object sender, EventArgs e)
    {
        DeleteClicked?.Invoke(this, e);
    }
}
