namespace ASP
{
    /// <summary>
    /// The application class ASP.NET makes from Global.asax (not in the tree), on the site's
    /// application class <see cref="global::Global"/> (154). Served precompiled
    /// (bin/global.asax.compiled).
    /// </summary>
    public class global_asax : global::Global
    {
        /// <summary>
        /// Points the data layer at the site's data root (web.config HouseBasePath) and gives it
        /// the script engine.
        /// </summary>
        public override void Init()
        {
            base.Init();
            InterfacesAndClasses.GlobalParameters.HousBaseRoot = global::Visi2Helper.HouseBasePath;
            InterfacesAndClasses.GlobalParameters.ScriptRunner = new global::ScriptRunner.ScriptRunnerService();
        }
    }
}
