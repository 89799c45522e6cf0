namespace GarsaVex.DataStructure
{
    /// <summary>
    /// Typ der Aktoren / Sensoren innerhalb der Gateway-Struktur
    /// Seriell
    /// </summary>
    public enum ETypaltaVioWireIO : byte
    {
        /// <summary>
        /// Relais eines Schaltkanals über Serielle Verbindung
        /// </summary>
        Relay = 0x01,

        /// <summary>
        /// Rollladenausgang über Serielle Verbindung
        /// </summary>
        Shutter = 0x02,

        /// <summary>
        /// Heiz/Kühlungs-Regler über Serielle Verbindung
        /// </summary>
        Director = 0x03,

        /// <summary>
        /// Tasterfunktion und zeitsteuerbarer Ausgang über Serielle Verbindung
        /// </summary>
        Function = 0x78,

        /// <summary>
        /// Szenenfunktion von Tastern über Serielle Verbindung
        /// </summary>
        Scene = 0x82,

        /// <summary>
        /// Dimmer-Ausgang über Serielle Verbindung
        /// </summary>
        Dimmer = 0x14,

        /// <summary>
        /// RGB-Dimmer-Ausgang über Serielle Verbindung
        /// </summary>
        CDimmer = 0x15,

        /// <summary>
        /// Dimmer für Tunable-White über Serielle Verbindung
        /// </summary>
        CTDimmer = 0x16,

        /// <summary>
        /// Dimmer für RGB + Tunable-White über Serielle Verbindung
        /// </summary>
        CCTDimmer = 0x17,

        /// <summary>
        /// Sensoreingang für Wetterdaten aus der Oblerio-Wetterstation über Serielle Verbindung
        /// </summary>
        SensorMeteo = 0x3c,
        
        /// <summary>
        /// Sensoreingang für Alarm-Information aus der Oblerio-Wetterstation über Serielle Verbindung
        /// </summary>
        SensorAlarm = 0x3d,
        
        /// <summary>
        /// Sensoreingang für Detector-Information aus der Oblerio-Wetterstation über Serielle Verbindung
        /// </summary>
        SensorDetector = 0x3e,

        /// <summary>
        /// Generischer Eingang über Serielle Verbindung
        /// </summary>
        SwitchInput = 0x64,

        /// <summary>
        /// Generischer Ausgang mit alternativem Symbol über Serielle Verbindung
        /// </summary>
        SwitchIcon = 0x6e,

        /// <summary>
        /// Generischer Ausgang als Anzeige, wird vom Controller nicht analysiert
        /// </summary>
        SwitchIndicator = 0x6f,

        /// <summary>
        /// Generischer Ausgang mit Temperatur über Serielle Verbindung
        /// </summary>
        SwitchTemperature = 0x97,
        
        /// <summary>
        /// Generischer Eingang für einen Sollwert über Serielle Verbindung
        /// </summary>
        SwitchSetPoint = 0x96,

        /// <summary>
        /// Generischer Ausgang mit Luftfeuchtigkeit über Serielle Verbindung
        /// </summary>
        SwitchHumidity = 0x98,

        /// <summary>
        /// Generischer Ausgang mit Lichtstärke über Serielle Verbindung
        /// </summary>
        SwitchLuminosity = 0x99,

        /// <summary>
        /// Basis-Device als Kommunikationswandler direkt mit der Oblerio-Klemme, wird vom Controller nicht analysiert
        /// </summary>
        OblerioBasisDevice = 0xfe,
        

        // Defaultwert
        Unbekannt = 0xff
    }
}
