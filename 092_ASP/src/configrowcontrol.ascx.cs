/*
 * Builds one configuration row with a title cell, a subtitle, an optional tooltip, optional
 * templated content and an optional delete button. The Content template is instantiated during
 * OnInit, before Page_Load, into its own naming container inside placeHolderContent. Page_Load
 * applies the texts and styles and, when HasDeleteButton is set, creates the delete button anew on
 * each request. The button's server click is re-raised as DeleteClicked with the row as sender.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class UserControls_Config_ConfigRowControl : System.Web.UI.UserControl
{
    private string _title;
    private string _subtitle;
    private bool _hasConfigSubRows = false;
    private bool _isBold;
    private bool _hasDeleteButton;
    private string _confirmDeleteText;

    protected override void OnInit(EventArgs e)
    {
        base.OnInit(e);
        // Instantiating the template during Init lets its controls take part in view state and
        // postback events like declared controls.
        CreateContainer();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        ChangeDisplayedText();
        if (HasConfigSubRows)
        {
            TdContent.Attributes["style"] = "padding:0px";
        }
        if (IsBold) TdTitle.Attributes["style"] = "font-weight:bold";

        if (_hasDeleteButton)
        {
            // The button is created on every load, including postbacks, so its Click handler is
            // attached before postback events are dispatched after Load.
            UserControls_Button controlButtonDelete = (UserControls_Button) LoadControl("~/UserControls/Button.ascx");
            controlButtonDelete.Width = 30; 
            controlButtonDelete.Height = 30;
            controlButtonDelete.Symbol = "Bt-Close-30x30.png";
            controlButtonDelete.Color = "Red";
            controlButtonDelete.Click += new EventHandler(ButtonDeleteClicked);
            // An empty or whitespace ConfirmDeleteText falls back to the generic resource message.
            string confirmText = string.IsNullOrWhiteSpace(_confirmDeleteText) ? Resources.Resource.MSG_CONFIRM_DELETE : _confirmDeleteText;
            // The trailing return false stops the browser's default submit, so any postback from
            // this button depends on altavioConfirm.
            controlButtonDelete.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(confirmText) + "'); return false;";
            controlButtonDelete.Tooltip = Resources.Resource.DELETE;

            this.PlaceHolderHeader.Controls.Add(controlButtonDelete);
        }

    }

    [
    PersistenceMode(PersistenceMode.InnerDefaultProperty),
    DesignerSerializationVisibility(DesignerSerializationVisibility.Content),
    TemplateContainer(typeof(ContentContainer)),
    TemplateInstance(TemplateInstance.Single)
    ]
    public ITemplate Content { get; set; }

    protected void CreateContainer()
    {
        //Add the template contents to the place holder control
        if (Content != null)
        {
            ContentContainer container = new ContentContainer();
            Content.InstantiateIn(container);
            this.placeHolderContent.Controls.Add(container);
        }
    }


    protected void ChangeDisplayedText()
    {
        // An empty title leaves the literal's current text in place, while the subtitle is always
        // overwritten, even with null; a blank tooltip is ignored.
        if (!string.IsNullOrEmpty(Title)) LiteralTitle.Text = Title;
        LiteralSubtitle.Text = Subtitle;
        if (!string.IsNullOrWhiteSpace(Tooltip))
            TdTitle.Attributes["title"] = Tooltip;
    }

    public string Title
    {
        get { return _title; }
        set
        {
            _title = value;
            ChangeDisplayedText();
        }
    }

    public string Subtitle
    {
        get { return _subtitle; }
        set
        {
            _subtitle = value;
            ChangeDisplayedText();
        }
    }

    public string Tooltip { get; set; }

    public bool HasConfigSubRows
    {
        get { return _hasConfigSubRows; }
        set { _hasConfigSubRows = value; }
    }

    public bool IsBold
    {
        get { return _isBold; }
        set { _isBold = value; }
    }

    public bool HasDeleteButton
    {
        get { return _hasDeleteButton; }
        set { _hasDeleteButton = value; }
    }

    public string ConfirmDeleteText
    {
        get { return _confirmDeleteText; }
        set { _confirmDeleteText = value; }
    }

    /// <summary>
    /// INamingContainer prefixes the IDs of the template's controls with this container's ID, so
    /// rows using the same template do not clash.
    /// </summary>
    private class ContentContainer : Control, INamingContainer { }

    public event EventHandler DeleteClicked;
    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        // Handlers receive the row, not the button, as sender; with no subscribers the click does
        // nothing.
        if (DeleteClicked != null) DeleteClicked(this, e); 
    }

}
