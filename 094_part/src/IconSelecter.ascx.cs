/*
 * Lets the user pick an icon, keeping the choice in a hidden field that survives postbacks and
 * showing it as a CSS class on a preview element, with optional removal of the built-in popup and
 * an alternate preview layout.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_IconSelecter : System.Web.UI.UserControl
{
    protected global::System.Web.UI.WebControls.HiddenField SelectedIcon;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IconPreview;

    protected global::ASP.usercontrols_bootstrapbutton_ascx SelectIcon;

    protected global::ASP.usercontrols_iconselecterpopup_ascx PopUp;

    public string SelectedIconValue
    {
        set
        {
            SelectedIcon.Value = value;
            // The icon value is itself the CSS class, so setting it replaces every class on the
            // preview with "iconPreview" plus that value.
            IconPreview.Attributes["class"] = "iconPreview " + value;
        }
        // Returns the hidden field, so a value changed on the client is read back after a
        // postback.
        get { return SelectedIcon.Value; }
    }
    public bool UseExternalPopUp
    {
        set;
        get;
    }

    public bool AlternateDisplay
    {
        set;
        get;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (UseExternalPopUp)
        {
            // Takes the built-in popup out of the control tree, so it is not rendered and another
            // popup has to be supplied.
            PopUp.Parent.Controls.Remove(PopUp);
        }

        // On a postback the style comes back from view state already holding the addition.
        if(AlternateDisplay && !IsPostBack)
        {
            //Add ;top:0px !important; to the style string
            System.Web.UI.AttributeCollection attributes = this.IconPreview.Attributes;
            attributes["style"] = attributes["style"]+";top:0px !important;text-align:center !important;";
        }
        
        
    }
}
