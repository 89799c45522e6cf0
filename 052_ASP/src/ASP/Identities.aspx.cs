#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_identitymanagement_identities_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public partial class panels_computer_assistants_identitymanagement_identities_aspx : global::Panels_Computer_Assistants_IdentityManagement_Identities {
    }
}
#pragma warning restore 1591
