namespace GarsaVex.GalraTorActorsAndSensorsElements.HardcodedWithHardwareDetection
{
    /// <summary>
    /// The shutter card 750-1504 (ready-to-assign device type "ShutterIntelligent_750_1504"); it
    /// works as the plain intelligent shutter.
    /// </summary>
    public class GalraTorShutterIntelligent_750_1504 : GalraTorShutterIntelligent
    {
        public static string ELEMENT_TYPE = "ShutterIntelligent_750_1504";

        public GalraTorShutterIntelligent_750_1504(string houseBasePath) : base(houseBasePath)
        {
        }
    }
}
