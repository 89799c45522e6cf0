/// <summary>
/// The configuration page of the video panel (ShowVideo's configuration button), and the cameras' pop-up and
/// configuration page (the camera view's and pop-up's configuration buttons).
/// </summary>
public partial class PopUpInfo
{
    static PopUpInfo()
    {
        Infos.Add(PopUpType.ShowVideoConfiguration, new PopUpInfo(PopUpType.ShowVideoConfiguration, "../Video/EditConfig.aspx", "../Video/EditConfig.aspx", "\\Video"));
        Infos.Add(PopUpType.ConfigCamera, new PopUpInfo(PopUpType.ConfigCamera, "VideoCamera/PopUpCamera.aspx", "VideoCamera/ConfigVideoCamera.aspx", "\\Sensors\\Cameras"));
    }
}
