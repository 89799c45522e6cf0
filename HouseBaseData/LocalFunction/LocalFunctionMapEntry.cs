namespace HouseBaseData.LocalFunction
{
    /// <summary>
    /// One local-function rule: when the sensor reports the action, the gateway sends the code
    /// (with up to three parameters) to the actor itself, without the server.
    /// </summary>
    public class LocalFunctionMapEntry
    {
        /// <summary>
        /// The sensor's path relative to the house base root.
        /// </summary>
        public string Sensor { get; set; }

        /// <summary>
        /// The actor's path relative to the house base root.
        /// </summary>
        public string Actor { get; set; }

        public ELocalFunctionAction LocalFunctionAction { get; set; }

        public ELocalFunctionCode LocalFunctionCode { get; set; }

        public string P1 { get; set; }

        public string P2 { get; set; }

        public string P3 { get; set; }
    }
}
