namespace HouseBaseData.Enum
{

    /// <summary>
    /// Values start at 1, so a default (zero) value matches no right.
    /// </summary>
    public enum UserRightCategory
    {
        Show = 1,
        Edit = 2,
        Prg = 3,
        Add = 4,
        Delete = 5,
        SuperUser = 6,
    }

    public enum UserRightsMisc
    {
        ActorEdit = 1,
        SensorEdit = 2,
        ExpertModeDevices = 3,
        CameraShow = 4,
    }

}
