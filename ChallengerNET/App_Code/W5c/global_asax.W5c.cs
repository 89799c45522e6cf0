namespace ASP
{
    public partial class global_asax
    {
        /// <summary>
        /// The folders between the data root and the script assistants' folder "Computer_Assistants"
        /// that the calendar entry (059) lists its scripts from. Named nowhere else: empty, so the
        /// scripts' folder stands in the data root itself.
        /// </summary>
        public const string BaseName = "";

        /// <summary>
        /// See <see cref="BaseName"/>.
        /// </summary>
        public const string DataName = "";
    }
}
