/*
 * Hosts a templated set of configuration tabs and builds the tab strip for them. The template is
 * instantiated during init. On load, each visible tab control found under the content gets a link,
 * has its save and back buttons hidden as configured, and has its SaveClicked and BackClicked
 * events wired to this control. Save passes SaveClicked on to the page, may redirect to the
 * address held in the BackAds hidden field, and shows a saved message.
 */
using System;
using System.ComponentModel;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ConfigTabsControl : System.Web.UI.UserControl
{
    public event EventHandler SaveClicked;

    /// <summary>
    /// The template has to be instantiated here, before Page_Load, so that the tab controls exist
    /// when InitTabs walks them.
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
            // Runs on the first request only, and the form value wins over the query string. When
            // neither gives a value and the hidden field is empty, the back buttons are hidden; on
            // postbacks the hidden field keeps its posted value.
            if (!string.IsNullOrEmpty(Request.Form["BackAds"]) || !string.IsNullOrEmpty(Request.QueryString["BackAds"]))
            {
                BackAds.Value = Request.Form["BackAds"];
                if (string.IsNullOrEmpty(BackAds.Value))
                {
                    BackAds.Value = Request.QueryString["BackAds"];
                }
            }
            else if(string.IsNullOrWhiteSpace(BackAds.Value))
            {
                HideBackButtons = true;
            }
        }

        InitTabs();
    }

    [PersistenceMode(PersistenceMode.InnerDefaultProperty)]
    [TemplateContainer(typeof (ContentContainer))]
    [TemplateInstance(TemplateInstance.Single)]
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
    public ITemplate Content { get; set; }

    protected void CreateContainer()
    {
        if (Content != null)
        {
            var container = new ContentContainer();
            Content.InstantiateIn(container);
            PlaceHolderContent.Controls.Add(container);
        }
    }

    public class ContentContainer : Control, INamingContainer
    {
    }

    private void InitTabs()
    {
        foreach (Control c in PlaceHolderContent.Controls)
        {
            InitTabControl(c);
        }
    }

    /// <summary>
    /// Walks the control tree depth first, so nested tabs are found too and their links appear in
    /// tree order; each href points at the tab's "_DivTab" element through its client id.
    /// </summary>
    private void InitTabControl(Control control)
    {
        if (control is UserControls_Config_ConfigTabControl && control.Visible)
        {
            // Tab link
            var li = new HtmlGenericControl("li");
            li.Attributes["style"] = "display:inline;font-size:15px";

            var a = new HtmlGenericControl("a");
            a.Attributes["href"] = "#" + control.ClientID + "_DivTab";
            a.InnerText = ((UserControls_Config_ConfigTabControl) control).Tab;

            if (string.IsNullOrEmpty(a.InnerText))
            {
                a.InnerText = Resources.Resource.CONFIG_TAB_EMPTY;
            }

            li.Controls.Add(a);

            PlaceHolderLiEntries.Controls.Add(li);

            // Save Button verstecken
            if (HideSaveButtons)
            {
                ((UserControls_Config_ConfigTabControl) control).HideSaveButton = true;
            }

            ((UserControls_Config_ConfigTabControl) control).SaveClicked += Save;

            if (HideBackButtons)
            {
                ((UserControls_Config_ConfigTabControl) control).HideBackButton = true;
            }
            ((UserControls_Config_ConfigTabControl)control).BackClicked += Back;
            

            // Only the first visible tab found sets the form's default button.
            if(!_defaultButtonAlreadySet)
            {
                HtmlForm mainForm = (HtmlForm) Page.Master.FindControl("MainForm");
                if (mainForm != null)
                {
                    mainForm.DefaultButton = ((UserControls_Config_ConfigTabControl) control).DefaultButtonID;
                }
                _defaultButtonAlreadySet = true;
            }
        }

        foreach (Control c in control.Controls)
        {
            InitTabControl(c);
        }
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

    public bool DontShowMessageOnSave { get; set; }

    private bool _hideBackButtons;
    private bool _hideSaveButtons;
    private bool _doNotRedirectAfterSave;
    private bool _defaultButtonAlreadySet;

    /// <summary>
    /// Setting an empty or whitespace address also hides the back buttons.
    /// </summary>
    public string SetBackAds
    {
        set {
            BackAds.Value = value;
            HideBackButtons = string.IsNullOrWhiteSpace(value);
        }
    }

    /// <summary>
    /// The page's handlers run first, so the data is saved before any redirect. Response.Redirect
    /// in Back ends the response, which means the message below is sent only when Back is not
    /// called or does not redirect.
    /// </summary>
    public void Save(object sender, EventArgs e)
    {
        // Check if handler is available
        if (SaveClicked != null)
        {
            // Raise event
            SaveClicked(sender, e);
        }

        if (!string.IsNullOrEmpty(BackAds.Value) && !_doNotRedirectAfterSave)
        {
            Back(sender, e);
        }

        if (!DontShowMessageOnSave)
        {
            ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "alert",
                "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_MSG_DATA_SUCCESSFULLY_SAVED) + "');",
                true);
        }
    }
    public void Back(object sender, EventArgs e)
    {
        if (IsLocalUrl(BackAds.Value))
        {
            Response.Redirect(BackAds.Value);
        }
    }

    /// <summary>
    /// An absolute URL passes only when it is http or https and its host equals the current
    /// request's host. Blank text, control characters, and values starting with "//", "/\" or "\"
    /// are rejected.
    /// </summary>
    private bool IsLocalUrl(string url)
    {
        if (string.IsNullOrWhiteSpace(url))
        {
            return false;
        }

        foreach (char ch in url)
        {
            if (char.IsControl(ch))
            {
                return false;
            }
        }

        string trimmed = url.Trim();
        Uri absolute;
        if (Uri.TryCreate(trimmed, UriKind.Absolute, out absolute))
        {
            return (absolute.Scheme == Uri.UriSchemeHttp || absolute.Scheme == Uri.UriSchemeHttps)
                && string.Equals(absolute.Host, Request.Url.Host, StringComparison.OrdinalIgnoreCase);
        }

        if (trimmed.StartsWith("//") || trimmed.StartsWith("/\\") || trimmed.StartsWith("\\"))
        {
            return false;
        }

        // Here && binds tighter than ||, so relative text passes if it has no colon, or if a '/',
        // '?' or '#' comes before the first colon. For example, "a/b:c" passes.
        return trimmed.IndexOf(':') < 0 || trimmed.IndexOfAny(new[] { '/', '?', '#' }) < trimmed.IndexOf(':')
            && trimmed.IndexOfAny(new[] { '/', '?', '#' }) >= 0;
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
