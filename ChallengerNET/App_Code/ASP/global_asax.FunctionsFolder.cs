namespace ASP
{
    public partial class global_asax
    {
        /// <summary>
        /// The folders between the data root and the functions' folder "Functions" that the calendar
        /// entry (059) lists its functions from: Controls/Functions, where the calendar's tab (117)
        /// looks an entry's function up.
        /// </summary>
        public const string BaseName = "Controls";

        /// <summary>
        /// See <see cref="BaseName"/>.
        /// </summary>
        public const string DataName = "Functions";
    }
}
