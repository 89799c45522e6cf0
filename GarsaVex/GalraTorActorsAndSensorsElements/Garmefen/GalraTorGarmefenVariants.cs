namespace GarsaVex.GalraTorActorsAndSensorsElements.Garmefen
{
    // The Garmefen variants below are picked by their element type (the ready-to-assign device
    // types "Indicator_Garmefen", "ColorIndicator_Garmefen", "Meteo_Garmefen"); they work as their
    // base element.

    public class GalraTorIndicator_Garmefen : GalraTorIndicator
    {
        public static string ELEMENT_TYPE = "Indicator_Garmefen";

        public GalraTorIndicator_Garmefen(string houseBasePath) : base(houseBasePath)
        {
        }
    }

    public class GalraTorColorIndicator_Garmefen : GalraTorColorIndicator
    {
        public static string ELEMENT_TYPE = "ColorIndicator_Garmefen";

        public GalraTorColorIndicator_Garmefen(string houseBasePath) : base(houseBasePath)
        {
        }
    }

    public class GalraTorMeteo_Garmefen : GalraTorMeteo
    {
        public static string ELEMENT_TYPE = "Meteo_Garmefen";

        public GalraTorMeteo_Garmefen(string houseBasePath) : base(houseBasePath)
        {
        }
    }
}
