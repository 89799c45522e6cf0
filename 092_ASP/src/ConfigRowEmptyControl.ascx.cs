/*
 * Lets a page supply markup through the Content template, which is instantiated once during OnInit
 * into a private naming container placed inside placeHolderContent; the control adds no markup of
 * its own in this code.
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

public class UserControls_Config_ConfigRowEmptyControl : System.Web.UI.UserControl
{
    protected PlaceHolder placeHolderContent;
    [TemplateContainer(typeof(ContentContainer)), PersistenceMode(PersistenceMode.InnerDefaultProperty), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), TemplateInstance(TemplateInstance.Single)]
    public ITemplate Content { get; set; }
    protected override void OnInit(EventArgs e) { base.OnInit(e); CreateContainer(); }
    /// <summary>
    /// Skips all work when no template was given; otherwise placeHolderContent must already be
    /// assigned, or the Add call throws.
    /// </summary>
    protected void CreateContainer() { if (null != Content) { ContentContainer container = new ContentContainer(); Content.InstantiateIn(container); placeHolderContent.Controls.Add(container); } }
    protected void Page_Load(object sender, EventArgs e) { }
    protected DefaultProfile Profile { get { return (DefaultProfile)Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }
    /// <summary>
    /// As an INamingContainer it prefixes the IDs of templated children, so they stay unique for
    /// each instance of the control.
    /// </summary>
    private class ContentContainer : Control, INamingContainer{}
}
