/*
 * Holds a name, a path and a directory flag, either set together by the three-argument constructor
 * or left at their defaults by the empty one. Dispose releases nothing itself and only suppresses
 * finalization.
 */
using System;

namespace PlcHandlerNet
{
    public class PlcDirEntry : IDisposable
    {
        public string Name;
        public string Path;
        public bool IsDirectory;

        /// <summary>
        /// Stores the arguments exactly as given, without checks, so null or empty names and paths
        /// are accepted.
        /// </summary>
        public PlcDirEntry(string name, string path, bool isdirectroy)
        {
            this.Name = name;
            this.Path = path;
            this.IsDirectory = isdirectroy;
        }

        public PlcDirEntry()
        {
        }

        #region IDisposable Members

        /// <summary>
        /// Neither branch frees anything; the false branch only suppresses finalization.
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            if (disposing)
            {

            }
            else
            {
                GC.SuppressFinalize(this);
            }
        }


        public void Dispose()
        {
            // Dispose all managed and unmanaged resources
            Dispose(true);
            GC.SuppressFinalize(this);
        }
        #endregion
    }
}
