/// <summary>
/// A right of the terminals (System/Security/UserRights/&lt;name&gt;): the security level it needs.
/// </summary>
public partial class UserRight
{
    public string Name { get; private set; }

    public int SecurityLevel { get; private set; }

    public static UserRight Get(string name)
    {
        return new UserRight { Name = name, SecurityLevel = SecurityHelper.GetRequiredLevel(name) };
    }

    /// <summary>
    /// The name the messages show.
    /// </summary>
    public string GetFullName()
    {
        return Name;
    }
}
