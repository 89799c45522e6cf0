namespace GarsaVex.GalraTorActorsAndSensorsElements.Dali
{
    // The DALI variants below are picked by their element type (the ready-to-assign device types
    // "ColorDimmer_DT8Dali", "CctDimmer_DT8Dali", "Alarm_DaliMSensor", "Alarm_Dali2Sensor"); they
    // work as their base element.

    public class GalraTorColorDimmer_DT8Dali : GalraTorColorDimmer
    {
        public static string ELEMENT_TYPE = "ColorDimmer_DT8Dali";

        public GalraTorColorDimmer_DT8Dali(string houseBasePath) : base(houseBasePath)
        {
        }
    }

    public class GalraTorCctDimmer_DT8Dali : GalraTorCctDimmer
    {
        public static string ELEMENT_TYPE = "CctDimmer_DT8Dali";

        public GalraTorCctDimmer_DT8Dali(string houseBasePath) : base(houseBasePath)
        {
        }
    }

    public class GalraTorAlarm_DaliMSensor : GalraTorAlarm
    {
        public static string ELEMENT_TYPE = "Alarm_DaliMSensor";

        public GalraTorAlarm_DaliMSensor(string houseBasePath) : base(houseBasePath)
        {
        }
    }

    public class GalraTorAlarm_Dali2Sensor : GalraTorAlarm
    {
        public static string ELEMENT_TYPE = "Alarm_Dali2Sensor";

        public GalraTorAlarm_Dali2Sensor(string houseBasePath) : base(houseBasePath)
        {
        }
    }
}
