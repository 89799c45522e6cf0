/*
 * Renders one labelled row: a key div with a title and a subtitle, a value div that hosts the
 * Content template, and a separator line div. The generated subclass builds those controls in
 * FrameworkInitialize. OnInit then places the template inside placeHolderContent. Page_Load
 * applies Title, Subtitle, IsLastSubRow and Width, so these must be set before load to take
 * effect.
 */
using System;
using System.Linq;
using System.ComponentModel;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Data.Linq;
/// <summary>
/// UserControls_Config_ConfigSubRowControl.ascx.cs
/// </summary>
public class UserControls_Config_ConfigSubRowControl : System.Web.UI.UserControl {
    protected Literal LiteralTitle;
    protected Literal LiteralSubtitle;
    protected HtmlGenericControl DivKey;
    protected PlaceHolder placeHolderContent;
    protected HtmlGenericControl DivValue;
    protected HtmlGenericControl DivLine;
    protected DefaultProfile Profile
    {
        get { return (DefaultProfile)Context.Profile; }  }
    protected ASP.global_asax ApplicationInstance 
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }  }
    private string _title;
    private string _subtitle;
    private bool _isLastSubRow;
    private int _width;
    [TemplateContainer(typeof(ContentContainer)), PersistenceMode(PersistenceMode.InnerDefaultProperty), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), TemplateInstance(TemplateInstance.Single)]
    public ITemplate Content { get; set; }
    protected override void OnInit(EventArgs e) { base.OnInit(e); CreateContainer(); }
    /// <summary>
    /// Relies on FrameworkInitialize having already assigned placeHolderContent, which happens
    /// before Init.
    /// </summary>
    protected void CreateContainer() { if (null != Content) { ContentContainer container = new ContentContainer(); Content.InstantiateIn(container); placeHolderContent.Controls.Add(container); } }
    protected void Page_Load(object sender, EventArgs e) {
        // A null or empty value leaves the literal's text as it was instead of clearing it.
        if (!string.IsNullOrEmpty(Title)) { LiteralTitle.Text = Title; }
        if (!string.IsNullOrEmpty(Subtitle)) { LiteralSubtitle.Text = Subtitle; }
        // Hides only the separator, so the last row of a group has no line after it.
        if (IsLastSubRow) { DivLine.Attributes["style"] = "display:none"; }
        // A zero or negative width keeps the stylesheet width; for example, Width 150 writes
        // "width:150px" on the key div.
        if (Width > 0) { DivKey.Attributes["style"] = "width:" + Width + "px"; }
    }
    public string Title { get { return _title; } set { _title = value; } }
    public string Subtitle { get { return _subtitle; } set { _subtitle = value; } }

    public bool IsLastSubRow { get { return _isLastSubRow; } set { _isLastSubRow = value; } }

    public int Width { get { return _width; } set { _width = value; } }
    private class ContentContainer : Control, INamingContainer{}
}
