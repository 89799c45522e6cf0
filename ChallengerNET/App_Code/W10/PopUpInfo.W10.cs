/// <summary>
/// W10: the configuration page of the video panel (ShowVideo's configuration button).
/// </summary>
public partial class PopUpInfo
{
    static PopUpInfo()
    {
        Infos.Add(PopUpType.ShowVideoConfiguration, new PopUpInfo(PopUpType.ShowVideoConfiguration, "../Video/EditConfig.aspx", "../Video/EditConfig.aspx", "\\Video"));
    }
}
