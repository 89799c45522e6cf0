//------------------------------------------------------------------------------
// The declarations of the controls the generated class 079_ASP/src/ASP/panels_computer_media_audioentry_ascx.cs
// builds (the control's designer file is not in the tree); public, as that class sets them through its base type.
//------------------------------------------------------------------------------

public partial class Panels_Computer_Media_AudioEntry
{
    public global::System.Web.UI.HtmlControls.HtmlGenericControl AudioContainer;
    public global::System.Web.UI.HtmlControls.HtmlGenericControl imagePanel;
    public global::System.Web.UI.WebControls.Label title;
    public global::System.Web.UI.WebControls.Label SubTitle;
    public global::System.Web.UI.WebControls.Label InfoText;
}
