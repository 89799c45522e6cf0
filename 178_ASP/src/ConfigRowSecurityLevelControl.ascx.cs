/*
 * Shows a configuration row for one user right and hands that right to the inner security level
 * control on each load.
 */
using InterfacesAndClasses;
using InterfacesAndClasses2;
using System;

public partial class UserControls_Config_ConfigRowSecurityLevelControl : System.Web.UI.UserControl
{
    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile) Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax) Context.ApplicationInstance; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // INIT DATA
        InitData();
    }

    private void InitData()
    {
        // A right assigned directly wins; otherwise it is looked up by UserRightName.
        if (UserRight == null)
        {
            UserRight = global::UserRight.Get(UserRightName, null);
        }

        // An explicit Title or Subtitle wins over the right's short or long description.
        ConfigRow.Title = !string.IsNullOrEmpty(Title) ? Title : UserRight.ShortDescription;
        ConfigRow.Subtitle = !string.IsNullOrEmpty(Subtitle) ? Subtitle : UserRight.LongDescription;

        SecurityLevelControl.UserRight = UserRight;
    }

    public UserRight UserRight { get; set; }
    public string UserRightName { get; set; }
    public string Title { get; set; }
    public string Subtitle { get; set; }
}
