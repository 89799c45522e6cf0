/*
 * Wraps the two-argument ExecuteBrowserCommand overload, which reports an Error code and gives the
 * reply through an out string. The wrappers add convenience calls that return only the reply or
 * only the code, plus login and logout commands. Login sends a "login" command and turns the
 * trimmed reply text into a LoginState. CheckResult lets Ok, PlcNotConnected and PlcFailed pass
 * and throws PlcHandlerException for any other code. Disposing with true calls FreeInstance and
 * then suppresses finalization.
 */
using System;


namespace PlcHandlerNet
{
    public partial class Plc : IDisposable
    {
        #region fields
        /// <summary>
        /// Backing field for IsConnected, which reads and writes it without checks.
        /// </summary>
        bool m_isConnected;

        IntPtr m_iniFileName;

        protected unsafe MyPlcHandler *m_plc;


        protected unsafe PlcCallback *m_stateCallback;
        #endregion

        public bool IsConnected
        {
            get { return m_isConnected; }
            set { m_isConnected = value; }
        }

        public int NotifyState()
        {
             return 0;
        }

        #region Browser

        /// <summary>
        /// Returns the reply only when the call reports Error.Ok; any other code gives null, so the
        /// caller cannot see which error occurred.
        /// </summary>
        public string ExecuteBrowserCommand(string command)
        {
            string response = null;
            if ( ExecuteBrowserCommand(command, out response) == Error.Ok)
                return response;
            else
                return null;
        }

        public Error ExecuteBrowserCommandNoResponse(string command)
        {
            string response = null;
            return ExecuteBrowserCommand(command, out response);
        }

        public LoginState ExecuteLogin(string user, string password)
        {
            // User "admin" and password "secret" become "login admin secret"; both values are
            // inserted verbatim between single spaces.
            string login = String.Format("login {0} {1}", user, password);
            string response = null;
            string responseStr;
            if (ExecuteBrowserCommand(login, out response) == Error.Ok)
                responseStr = response;
            else
                responseStr = null;
            // A failed call or an empty reply returns LoginState.Error without parsing.
            if (responseStr != null && !String.IsNullOrEmpty(responseStr))
            {
                LoginState state = GetLoginState(responseStr);
                System.Diagnostics.Debug.WriteLine(state);
                return state;
            }
            return LoginState.Error;
        }

        /// <summary>
        /// Order matters: a reply containing "successful." anywhere wins before the exact,
        /// case-sensitive matches. For example, "  Unknown user. " trims to "Unknown user." and
        /// gives WrongUsername, while "unknown user." falls through to Error.
        /// </summary>
        public LoginState GetLoginState(string result)
        {
            
            string wrongpasswordstr  = "Wrong password.";
            string noLoginRequiredstr = "Keyword not found.";
            string wrongUsername = "Unknown user.";
            string loginsuccessfulstr = "successful.";

            result = result.Trim();
            if (result.Contains(loginsuccessfulstr))
                return LoginState.LoggedIn;
            if (result.Equals(noLoginRequiredstr, StringComparison.InvariantCulture))
                return LoginState.NoLoginRequired;
            if (result.Equals(wrongUsername, StringComparison.InvariantCulture))            
                return LoginState.WrongUsername;
            if (result.Equals(wrongpasswordstr, StringComparison.InvariantCulture))
                return LoginState.WrongPassword;

            return LoginState.Error;
        }

        public Error ExecuteLogout()
        {
            string logout = "logout";
            string response = null;
            return ExecuteBrowserCommand(logout, out response);
        }
        #endregion

        #region c&c
        /// <summary>
        /// PlcNotConnected and PlcFailed are treated like Ok and do not throw; every other value
        /// throws PlcHandlerException carrying that code.
        /// </summary>
        public void CheckResult(Error error)
        {
            switch (error)
            {
                case Error.Ok:
                case Error.PlcNotConnected:
                case Error.PlcFailed:
                    break;
                default:
                    throw new PlcHandlerException(error);
            }
        }
        /// <summary>
        /// Applies the same rule to raw int codes; an int that matches no Error member still
        /// throws, cast to Error.
        /// </summary>
        public void CheckResult(int error)
        {
            switch (error)
            {
                case (int)Error.Ok:
                case (int)Error.PlcNotConnected:
                case (int)Error.PlcFailed:
                    break;
                default:
                    throw new PlcHandlerException((Error)error);
            }
        }


        #endregion

        public unsafe int Notify(CallbackAddInfoTag* cai)
        {
            return 0;
        }
        #region IDisposable Members

        /// <summary>
        /// With disposing set to true, the native instance is released through FreeInstance; the
        /// false branch only suppresses finalization.
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            if (disposing)
            {
                FreeInstance();
                
            }
            else
            {
                GC.SuppressFinalize(this);
            }
        }


        /// <summary>
        /// Calls Dispose(true) first, so FreeInstance runs before finalization is suppressed.
        /// </summary>
        public void Dispose()
        {
            // Dispose all managed and unmanaged resources
            Dispose(true);
            GC.SuppressFinalize(this);
        }
        #endregion
    }
}
