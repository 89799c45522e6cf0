using InterfacesAndClasses;

/// <summary>
/// One right of the terminals, e.g. showing one map ("Maps_Show_" and the map's folder name): the
/// security level it needs, kept under System/Security/UserRights as <see cref="SecurityHelper"/>
/// reads it.
/// </summary>
public partial class UserRight
{
    private UserRight(string name, string element)
    {
        Name = name;
        Element = element ?? string.Empty;
    }

    /// <summary>
    /// The right's kind, e.g. "Maps_Show_".
    /// </summary>
    public string Name { get; private set; }

    /// <summary>
    /// The element it is about (a folder name), empty for a right of its own.
    /// </summary>
    public string Element { get; private set; }

    /// <summary>
    /// The right of that name about that element (null for none); no right when no name is given.
    /// </summary>
    public static UserRight Get(string name, string element)
    {
        return string.IsNullOrEmpty(name) ? null : new UserRight(name, element);
    }

    public static UserRight Get(string name)
    {
        return Get(name, null);
    }

    /// <summary>
    /// The name the level is stored under.
    /// </summary>
    public string GetFullName()
    {
        return Name + Element;
    }

    /// <summary>
    /// The level a terminal needs for this right (0 when unset); setting it stores it at once.
    /// </summary>
    public int SecurityLevel
    {
        get { return SecurityHelper.GetRequiredLevel(GetFullName()); }
        set
        {
            HouseBaseAccess rights = new HouseBaseAccess(SecurityHelper.UserRightsPath);
            rights.MakePath();
            rights.WriteText(GetFullName(), value.ToString());
        }
    }

    /// <summary>
    /// The right's title; its translated descriptions are hidden resources, so the stored name
    /// stands for it.
    /// </summary>
    public string ShortDescription
    {
        get { return GetFullName(); }
    }

    /// <summary>
    /// The right's explanation, a hidden resource: empty here.
    /// </summary>
    public string LongDescription
    {
        get { return string.Empty; }
    }
}
