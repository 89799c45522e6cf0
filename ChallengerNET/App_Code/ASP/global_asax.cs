namespace ASP
{
    /// <summary>
    /// The application class ASP.NET makes from Global.asax (not in the tree), on the site's
    /// application class <see cref="global::Global"/> (154). Served precompiled
    /// (bin/global.asax.compiled).
    /// </summary>
    public partial class global_asax : global::Global
    {
        /// <summary>
        /// Points the data layer at the site's data root (web.config HouseBasePath) and the
        /// templates beside it, and gives it the script engine.
        /// </summary>
        public override void Init()
        {
            base.Init();
            InterfacesAndClasses.GlobalParameters.HousBaseRoot = global::Visi2Helper.HouseBasePath;
            InterfacesAndClasses.GlobalParameters.TemplatePath = global::Visi2Helper.TemplatePath;
            InterfacesAndClasses.GlobalParameters.ScriptRunner = new global::ScriptRunner.ScriptRunnerService();
        }

        /// <summary>
        /// The media library the music and radio pages share, made on the first request and again
        /// after a page dropped it (the main media store's folder changed); a path that differs from
        /// a file's only in case is sent on to that file.
        /// </summary>
        protected void Application_BeginRequest(object sender, System.EventArgs e)
        {
            RewriteToPathInAnyCase();
            if (Application["MediaStoreList"] == null)
                Application["MediaStoreList"] = new global::MediaAccess();
        }

        /// <summary>
        /// An error no page handled (not a file not found or not served): its details go where ~/Errors/GeneralError.aspx reads them (the
        /// session, else the application), and the browser goes there.
        /// </summary>
        protected void Application_Error(object sender, System.EventArgs e)
        {
            System.Exception error = Server.GetLastError();
            if (error is System.Web.HttpException && ((System.Web.HttpException)error).GetHttpCode() < 500)
            {
                // A file not found or not served (404, 403) is answered as such, not as an error.
                return;
            }
            if (error is System.Web.HttpUnhandledException && error.InnerException != null)
            {
                error = error.InnerException;
            }
            System.Web.SessionState.HttpSessionState session = Context.Session;
            System.Action<string, string> keep = (key, value) =>
            {
                if (session != null) session[key] = value; else Application[key] = value;
            };
            keep("Visi2_LastError_Message", error.Message);
            keep("Visi2_LastError_Type", error.GetType().FullName);
            keep("Visi2_LastError_Url", Request.RawUrl);
            keep("Visi2_LastError_Source", error.Source);
            keep("Visi2_LastError_Stacktrace", error.StackTrace);
            Server.ClearError();
            Response.Redirect("~/Errors/GeneralError.aspx");
        }
    }
}
