using System;
using System.ComponentModel;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ConfigTabsControl : System.Web.UI.UserControl
{
    private bool _hideBackButtons;
    private bool _hideSaveButtons;
    private bool _doNotRedirectAfterSave;
    private bool _addedDefaultButton;

    /// <summary>
    /// The template must be instantiated in OnInit so its tab controls exist before view state
    /// loads and their click events can fire.
    /// </summary>
    protected override void OnInit(EventArgs e)
    {
        base.OnInit(e);
        CreateContainer();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            // The return URL comes from a posted BackAds field or the backads query string, with
            // the form value winning. Without either, or when it is not local, back buttons are
            // hidden.
            if (!string.IsNullOrEmpty(Request.Form["BackAds"]) || !string.IsNullOrEmpty(Request.QueryString["backads"]))
            {
                BackAds.Value = Request.Form["BackAds"];
                if (string.IsNullOrEmpty(BackAds.Value))
                {
                    BackAds.Value = Request.QueryString["backads"];
                }
                if (!IsLocalUrl(BackAds.Value))
                {
                    BackAds.Value = string.Empty;
                    this.HideBackButtons = true;
                }
            }
            else
            {
                this.HideBackButtons = true;
            }
        }
        // This runs on every request, postbacks included, because the header entries and the save
        // and back handlers are not kept in view state.
        UpdateDivHeader();
    }

    #region Templates

    [TemplateContainer(typeof(ContentContainer))]
    [PersistenceMode(PersistenceMode.InnerDefaultProperty)]
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
    [TemplateInstance(TemplateInstance.Single)]
    public ITemplate Content { get; set; }

    protected void CreateContainer()
    {
        if (Content != null)
        {
            ContentContainer container = new ContentContainer();

            Content.InstantiateIn(container);
            PlaceHolderContent.Controls.Add(container);
        }
    }

    private void UpdateDivHeader()
    {
        foreach (Control c in PlaceHolderContent.Controls)
        {
            AddButtonHeader(c);
        }
    }

    /// <summary>
    /// Recurses through the whole subtree, so nested tabs also get a header, wiring and possibly
    /// the default button. Hidden tabs are skipped, but their children are still visited.
    /// </summary>
    private void AddButtonHeader(Control c)
    {
        if (c is UserControls_Config_ConfigTabControl && c.Visible)
        {
            HtmlGenericControl li = new HtmlGenericControl("li");
            li.Attributes["unselectable"] = "on";
            HtmlGenericControl link = new HtmlGenericControl("a");
            link.Attributes["href"] = "#" + c.ClientID + "_tab";

            link.InnerText = ((UserControls_Config_ConfigTabControl)c).Tab;
            if (string.IsNullOrEmpty(link.InnerText))
            {
                link.InnerText = "Config";
            }

            li.Controls.Add(link);
            PlaceHolderLiEntries.Controls.Add(li);

            if (this.HideSaveButtons)
            {
                ((UserControls_Config_ConfigTabControl)c).HideSaveButton = true;
            }
            ((UserControls_Config_ConfigTabControl)c).SaveClicked += new EventHandler(Save);

            if (this.HideBackButtons)
            {
                ((UserControls_Config_ConfigTabControl)c).HideBackButton = true;
            }
            ((UserControls_Config_ConfigTabControl)c).BackClicked += new EventHandler(Back);

            // Only the first visible tab sets the form's default button. Later tabs leave it
            // unchanged.
            if (!_addedDefaultButton)
            {
                HtmlForm frm = (HtmlForm)Page.Master.FindControl("frmMain");
                if (frm != null)
                {
                    frm.DefaultButton = ((UserControls_Config_ConfigTabControl)c).DefaultButtonID;
                }
                _addedDefaultButton = true;
            }
        }

        foreach (Control ctl in c.Controls)
        {
            AddButtonHeader(ctl);
        }
    }

    #endregion

    public class ContentContainer : Control, INamingContainer
    {
    }

    public bool HideBackButtons
    {
        get { return _hideBackButtons; }
        set { _hideBackButtons = value; }
    }

    public bool HideSaveButtons
    {
        get { return _hideSaveButtons; }
        set { _hideSaveButtons = value; }
    }

    public bool DoNotRedirectAfterSave
    {
        get { return _doNotRedirectAfterSave; }
        set { _doNotRedirectAfterSave = value; }
    }

    public event EventHandler SaveClicked;

    /// <summary>
    /// Listeners run before any redirect. When BackAds holds a local URL, Back redirects and ends
    /// the response, so the focus script after it is registered only when there is no return URL.
    /// </summary>
    public void Save(object sender, EventArgs e)
    {
        if (SaveClicked != null)
        {
            SaveClicked(sender, e);
        }

        if (_doNotRedirectAfterSave)
        {
            return;
        }

        if (!string.IsNullOrEmpty(BackAds.Value))
        {
            Back(sender, e);
        }

        ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "OpenMgmtTab", "$(function() { $('#mgmt').focus(); $('#mgmt').mouseover(); });", true);
    }

    /// <summary>
    /// The value is checked again here because it comes back from the client on postback.
    /// </summary>
    public void Back(object sender, EventArgs e)
    {
        if (!IsLocalUrl(BackAds.Value))
        {
            return;
        }
        Response.Redirect(BackAds.Value);
    }

    /// <summary>
    /// Accepts only a same-host http or https absolute URL, or a relative path that cannot be read
    /// as protocol-relative. Null, empty and any control character are rejected before trimming, so
    /// "\t/x" fails even though "/x" would pass.
    /// </summary>
    private bool IsLocalUrl(string url)
    {
        if (string.IsNullOrEmpty(url) || url.Any(char.IsControl))
        {
            return false;
        }
        string trimmed = url.Trim();
        Uri absolute;
        if (Uri.TryCreate(trimmed, UriKind.Absolute, out absolute))
        {
            return (absolute.Scheme == Uri.UriSchemeHttp || absolute.Scheme == Uri.UriSchemeHttps)
                && string.Equals(absolute.Host, Request.Url.Host, StringComparison.OrdinalIgnoreCase);
        }
        // Browsers treat "//host", "/\host" and "\host" as another host, so these are refused even
        // though Uri accepts them as relative.
        if (trimmed.StartsWith("//") || trimmed.StartsWith("/\\") || trimmed.StartsWith("\\"))
        {
            return false;
        }
        Uri relative;
        return Uri.TryCreate(trimmed, UriKind.Relative, out relative);
    }
}
