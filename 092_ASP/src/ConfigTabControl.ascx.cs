/*
 * Frames a configuration tab around templated content, with a title, an optional subtitle and
 * Back, Save and Refresh buttons, each shown in two spans. The Content template is instantiated
 * during OnInit so its controls exist early in the lifecycle. Page_Load then applies the title
 * text, its CSS classes and the button visibility flags. Clicks on Save and Back are re-raised as
 * the SaveClicked and BackClicked events. The flag properties must be set, usually in markup,
 * before Page_Load runs.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class UserControls_Config_ConfigTabControl : System.Web.UI.UserControl
{    
    private string _tab;
    private string _title;
    private string _subtitle;
    private bool _hideBackButton;
    private bool _hideSaveButton;
    private bool _showRefreshButton;
    private string _defaultButtonID;
    public event EventHandler SaveClicked;
    public event EventHandler BackClicked;    

    protected override void OnInit(EventArgs e)
    {
        base.OnInit(e);
        // Building the template in Init lets its child controls take part in view state loading
        // and postback event handling, which happen before Load.
        CreateContainer();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            // The extra CSS class is added only on the first request.
            ButtonSave1.GetImageButton().CssClass += " configtab-savebutton";
        }

        if (!string.IsNullOrEmpty(Title))
        {
            LiteralTitle.Text = Title;

            if (string.IsNullOrEmpty(Subtitle))
            {
                // The one-line class applies only when there is a title and no subtitle.
                topBarTitlePanel.CssClass += " top-bar-title-oneLine";
            }
        }
        if (!string.IsNullOrEmpty(Subtitle))
        {
            LiteralSubtitle.Text = Subtitle;
            // Applied whenever a subtitle exists, even with an empty Title, in which case
            // LiteralTitle is left unchanged.
            topBarTitlePanel.CssClass += " top-bar-title-twoLine";
        }

        if (HideBackButton)
        {
            SpanButtonBack1.Attributes["style"] = "display:none";
            SpanButtonBack2.Attributes["style"] = "display:none";
        }
        if (HideSaveButton)
        {
            SpanButtonSave1.Attributes["style"] = "display:none";
            SpanButtonSave2.Attributes["style"] = "display:none";
        }
        if (!ShowRefreshButton)
        {
            SpanButtonRefresh1.Attributes["style"] = "display:none";
            SpanButtonRefresh2.Attributes["style"] = "display:none";
        }
        if (HideBackButton && HideSaveButton && !ShowRefreshButton)
        {
            // The footer is hidden only when all three buttons are hidden.
            DivFooter.Attributes["style"] = "display:none";
        }

        var form = (HtmlForm)Page.Master.FindControl("MainForm");

    }

    /// <summary>
    /// Marks Content as the control's default inner markup; a single instance is created, held in a
    /// ContentContainer.
    /// </summary>
    [PersistenceMode(PersistenceMode.InnerDefaultProperty), TemplateContainer(typeof(ContentContainer)),
	 TemplateInstance(TemplateInstance.Single),
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
    public ITemplate Content { get; set; }

    protected void CreateContainer()
    {
        // With no template, nothing is added to the placeholder.
        if (Content != null)
        {
            var container = new ContentContainer();
            Content.InstantiateIn(container);
            placeHolderContent.Controls.Add(container);            
        }
    }

    /// <summary>
    /// As a naming container it scopes the IDs of the template's controls, so they cannot clash
    /// with IDs elsewhere on the page.
    /// </summary>
    private class ContentContainer : Control, INamingContainer
    {
    }

    public string Tab
    {
        get { return _tab; }
        set { _tab = value; }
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

    public bool HideBackButton
    {
        get { return _hideBackButton; }
        set { _hideBackButton = value; }
    }

    public bool HideSaveButton
    {
        get { return _hideSaveButton; }
        set { _hideSaveButton = value; }
    }

    public bool ShowRefreshButton
    {
        get { return _showRefreshButton; }
        set { _showRefreshButton = value; }
    }

    public string DefaultButtonID
    {
        // Falls back in order: explicit value, then the Save button's UniqueID, then the Back
        // button's; for example, with Save hidden and nothing set, the Back button's UniqueID is
        // returned, and null if both are hidden.
        get {
            if( !string.IsNullOrEmpty(_defaultButtonID) )
            {
                return _defaultButtonID;
            }
            if (!HideSaveButton)
            {
                return ButtonSave1.GetImageButton().UniqueID;
            }
            if (!HideBackButton)
            {
                return ButtonBack1.GetImageButton().UniqueID;
            }
            return null;
        }
        set { _defaultButtonID = value; }
    }

    public UpdatePanel UpdatePanel
    {
        get { return UpdatePanelMain; }
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        // The null check makes a click with no subscribers a no-op; the handler receives the inner
        // button as sender, not this control.
        if(SaveClicked!=null)
        {
            SaveClicked(sender,e);
        }
    }

    protected void ButtonBackClicked(object sender, EventArgs e)
    {
        if(BackClicked!=null)
        {
            BackClicked(sender, e);
        }
    }

    protected void ButtonRefreshClicked(object sender, EventArgs e)
    {
    }
}
