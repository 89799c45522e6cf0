/// <summary>
/// W10e: the configuration page of the cameras (the camera view's and pop-up's configuration buttons).
/// </summary>
public partial class PopUpInfo
{
    private static readonly bool CamerasAdded = AddCameras();

    private static bool AddCameras()
    {
        Infos.Add(PopUpType.ConfigCamera, new PopUpInfo(PopUpType.ConfigCamera, "VideoCamera/PopUpCamera.aspx", "VideoCamera/ConfigVideoCamera.aspx", "\\Sensors\\Cameras"));
        return true;
    }
}
