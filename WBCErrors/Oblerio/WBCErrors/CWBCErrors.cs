/*
 * Part of an error-lookup class that holds a native lookup pointer and frees it through the
 * dispose pattern; both disposal paths end in ReleaseUnmanaged, and the public Dispose then
 * suppresses finalization.
 */
using System;
using System.Xml.XPath;

namespace Oblerio.WBCErrors {
    public partial class CWBCErrors : IDisposable {
        private unsafe OBLERIO.CWBCCommErrorsLookup* m_pLookup;

        private void ReleaseManaged() {
            ReleaseUnmanaged();
        }

        private void ReleaseUnmanaged() {
        }

        /// <summary>
        /// Forwards to the three-argument overload with false as its last argument.
        /// </summary>
        public virtual void GetDescriptions(uint dwErrorCode, CWBCErrorInfo wbcError) {
            GetDescriptions(dwErrorCode, wbcError, false);
        }

        private string GetInstallDirectory() {
            string s = null;
            // CodeBase is a URI, so it is converted to a local file path before its directory is
            // taken.
            s = System.IO.Path.GetDirectoryName(new Uri(GetType().Assembly.CodeBase).LocalPath);
            string t = s;
            
            return t;
        }

		[System.Runtime.ExceptionServices.HandleProcessCorruptedStateExceptions]
        protected virtual void Dispose([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool disposing) {
			if (disposing) {
                ReleaseManaged();
                return;
            } else {
                ReleaseUnmanaged();
            }
        }

        public void Dispose() {
            Dispose(true);
            GC.SuppressFinalize(this);
        }
    }
}
