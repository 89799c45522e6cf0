/*
 * Numeric codes that name configuration parameters, grouped in blocks of one hundred per device
 * kind: digital input at 100 (0x64), dimmer 200, shutter 300, directors 400, DALI 500 and meteo
 * 600.
 */
namespace GarsaVex.DataStructure
{
    /// <summary>
    /// The underlying type is ushort because most codes are above 255, up to 0x258 and the 0xffff
    /// fallback.
    /// </summary>
    public enum EConfigFunction : ushort
    {
        DiInvertiert = 0x64,

        DimmerMinLevel = 0xc8,
        DimmerMaxLevel = 0xc9,
        DimmerDimOnValue = 0xca,

        ShutterModus = 0x12c,
        ShutterFahrzeitAuf = 0x12d,
        ShutterFahrzeitZu = 0x12e,
        ShutterWendezeitMotor = 0x12f,
        ShutterWendezeitLamAuf = 0x130,
        ShutterWendezeitLamZu = 0x131,
        ShutterInvertiert = 0x132,
        ShutterSafetyPosition = 0x136,
        /// <summary>
        /// The shutter wind settings form a sub-block starting at 0x140 (320).
        /// </summary>
        ShutterWindSpeedActivated = 0x140,
        ShutterWindSpeedLimit = 0x141,
        ShutterWindSpeedDelayTime = 0x142,
        ShutterWindSpeedLockingTime = 0x143,
        ShutterWindSpeedGustLimit = 0x144,
        
        DirectorsHeizenKuehlen = 0x190,
        DirectorsVentilschutz = 0x191,
        DirectorsPAnteil = 0x192,
        DirectorsIAnteil = 0x193,
        DirectorsZeitPWM = 0x194,
        DirectorsSolltemperatur = 0x195,
        DirectorsDisabled = 0x196,

        DaliPowerOnLevel = 0x1f4,
        DaliSystemFailureLevel = 0x1f5,
        DaliMinLevel = 0x1f6,
        DaliMaxLevel = 0x1f7,
        DaliFadeTime = 0x1f8,
        DaliFadeRate = 0x1f9,
        DaliAvailable = 0x1fa,
        DaliOblerioCurveDeactivated = 0x1fb,
        /// <summary>
        /// The DALI device mode (1 dimmer, 3 CCT, 4 tunable white). Its code is not in the tree: a free
        /// code of the DALI block.
        /// </summary>
        DaliCctWave = 0x1fc,
        DaliMinTemperature = 0x1fe,
        DaliMaxTemperature = 0x1ff,

        /// <summary>
        /// DALI sub-blocks continue in steps of ten: RGB at 0x208 (520), M-sensor movement 530,
        /// M-sensor brightness 540, Dali2 sensor movement 550 and brightness 560.
        /// </summary>
        DaliRgbAdress = 0x208,
        DaliRgbAvailable = 0x209,
        DaliRgbOblerioCurveDeactivated = 0x20a,

        DaliMSensorMovementAvailable = 0x212,
        DaliMSensorMovementInvertiert = 0x213,
        DaliMSensorMovementAutoResetTime = 0x214,

        DaliMSensorBrightnessAvailable = 0x21c,

        Dali2SensorMovementAvailable = 0x226,
        Dali2SensorMovementInvertiert = 0x227,
        Dali2SensorMovementAutoResetTime = 0x228,

        Dali2SensorBrightnessAvailable = 0x230,
        
        MeteoValueFactor = 0x258,
        MeteoValueOffset = 0x259,
        
        /// <summary>
        /// Unbekannt takes the top ushort value, outside every block.
        /// </summary>
        Unbekannt = 0xffff
    }
}
