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
        // No right of the category: the assistant's own right decides (065's ConfigTaster).
        NO_RIGHT = 0,
        // Restarting the programs (154's DeviceControls).
        Restart = 6,
        // The bus address diagnosis (121).
        SuperUser = 7,
    }

    public enum UserRightsMisc
    {
        ActorEdit = 1,
        SensorEdit = 2,
        ExpertModeDevices = 3,
        CameraShow = 4,
    }

}
