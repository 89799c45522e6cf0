namespace ASP
{
    /// <summary>
    /// The control class of ~/Panels/Computer/Assistants/IdentityManagement/ConfigAttributes.ascx, which
    /// has no markup: its tree is built by 052's
    /// Panels_Computer_Assistants_IdentityManagement_ConfigAttributes.cs (FrameworkInitialize).
    /// </summary>
    public class panels_computer_assistants_identitymanagement_configattributes_ascx : global::Panels_Computer_Assistants_IdentityManagement_ConfigAttributes
    {
        public panels_computer_assistants_identitymanagement_configattributes_ascx()
        {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/IdentityManagement/ConfigAttributes.ascx";
        }
    }
}
