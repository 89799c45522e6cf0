namespace InterfacesAndClasses2
{
    /// <summary>
    /// The names of a node's position properties (its .txt files in the HouseBase data root): the
    /// map it stands on and its room there.
    /// </summary>
    public static class ParameterNames
    {
        public const string PosP = "PosP";
        public const string PosRoom = "PosRoom";
    }
}
