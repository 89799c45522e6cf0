using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Text;
using System.Runtime.Remoting;
using System.Runtime.Remoting.Channels;
using System.Runtime.Remoting.Channels.Ipc;
// The client's error codes are the command line's WurcError (235).
using RemotingErrorCode = SydaRio.Remoting.Client.Cli.WurcError;

namespace SydaRio.Remoting.Client
{
  /// <summary>
  /// Represents a <see cref="System.Runtime.Remoting.Channels.Ipc"/>
  /// channel and provides methods to operate on it.
  /// </summary>
  internal class RemotingManager : IDisposable
  {
    /// <summary>
    /// Ipc remoting channel that is used to talk to instances of SydaRio.
    /// </summary>
    private IChannel _channel;

    /// <summary>
    /// Registered instances.
    /// </summary>
    private Dictionary<string, RemotingInstance> _instances;

    /// <summary>
    /// Creates a new (singleton) instance of the <see cref="RemotingManager"/> class.
    /// In particular this registeres an Ipc channel.
    /// </summary>
    public RemotingManager()
    {
      _instances = new Dictionary<string, RemotingInstance>();

      _channel = new IpcChannel();
      // The parameterless IpcChannel is client-only, and security is off. Registering a second
      // channel under the same default name throws, so only one manager can exist per application
      // domain.
      ChannelServices.RegisterChannel(_channel, false);
    }

    /// <summary>
    /// Enumerates all running instances of SydaRio (for which we have a URL in the
    /// registry).
    /// </summary>
    /// <remarks>
    /// SydaRio does a best effort removal of the registry key when it terminates.
    /// However, it may crash and leave stale keys in the registry. Therefore the
    /// returned urls need not represent actually available instances.
    /// </remarks>
    /// <returns>List of identification urls of instances (empty list if no instances
    /// are running).</returns>
    public List<string> EnumerateInstances()
    {
      const string registryPathForWUpload = @"Software\OBLERIO Software\SydaRio\Remoting";
      var instances = new List<string>();

      using (Microsoft.Win32.RegistryKey oblerioRemotingKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(
        registryPathForWUpload, Microsoft.Win32.RegistryKeyPermissionCheck.ReadSubTree))
      {
        // OpenSubKey returns null when no instance has ever written the key, which gives an empty
        // list.
        if (oblerioRemotingKey != null)
        {
          // Each value name under the key is one instance's identification URL; the values
          // themselves are not read.
          foreach (string identifier in oblerioRemotingKey.GetValueNames())
          {
            instances.Add(identifier);
          }
        }
      }

      return instances;
    }

    /// <summary>
    /// Run a sydario ".pro" configuration file from a remoting client. This will
    /// create a new instance of SydaRio that is run in batch mode.
    /// </summary>
    /// <param name="wuploadExecutablePath">Full path of the SydaRio executable from which
    /// to run. If <c>null</c> or empty the default version (determined by the registry)
    /// is run.</param>
    /// <param name="configurationFilePath">Path of the configuration file to run.</param>
    /// <param name="additionalCommandlineParameters">Additional command-line parameters
    /// that are passed to the SydaRio instance(s) used for running the configuration
    /// file (null to omit). Commands that configure the remoting interface ("/remoteid",
    /// "/showremoteid") may be passed here, but have no effect.</param>
    /// <param name="logFilePath">Path of a log file that will be configured using
    /// the <c>extralog</c> command-line parameter as in the GUI version (full path or null).</param>
    /// <returns>A <see cref="RemotingInstance"/> instance if the configuration
    /// was successfully started, <c>null</c> otherwise.</returns>
    public RemotingInstance RunConfiguration(string wuploadExecutablePath, string configurationFilePath,
      string additionalCommandlineParameters, string logFilePath)
    {
      // Runs first, so a missing or too-old executable is reported before any problem with the
      // configuration or log path.
      wuploadExecutablePath = FindExecutablePath(wuploadExecutablePath);

      if (!File.Exists(configurationFilePath))
      {
        throw new RemotingException(RemotingErrorCode.InvalidConfigurationFile,
          string.Format("Configuration file '{0}' not found.", configurationFilePath));
      }

      // A log path passes if the file exists or its directory exists. A bare file name has an
      // empty directory part, so it passes only if the file already exists.
      if (!string.IsNullOrEmpty(logFilePath) && !File.Exists(logFilePath)
       && !Directory.Exists(Path.GetDirectoryName(logFilePath)))
      {
        throw new RemotingException(RemotingErrorCode.InvalidLogFilePath,
          string.Format("Log file path '{0}' was supplied, but neither the file nor the " +
          "containing directory exists.", logFilePath));
      }

      /* Start the process, configure the command-line. */
      Guid newId = Guid.NewGuid();
      // The "B" format gives a braced GUID, for example "{0f8fad5b-d9cb-469f-a165-70867728950e}".
      // The new copy is told this ID, so the client knows the URL before the process starts.
      string url = newId.ToString("B");

      StringBuilder sb = new StringBuilder();
      // {1} is the URL and {0} the configuration path; the path is quoted so spaces survive.
      sb.AppendFormat("/remoteid={1} /run \"{0}\"",
        configurationFilePath, url);

      if (!string.IsNullOrEmpty(logFilePath))
      {
        sb.AppendFormat(" /extralog=\"{0}\"", logFilePath);
      }

      if (additionalCommandlineParameters != null)
      {
        sb.Append(" ");
        sb.Append(additionalCommandlineParameters);
      }

      using ( Process wupload = Process.Start(new ProcessStartInfo(
        wuploadExecutablePath, sb.ToString())))
      {
        // Allows 20 000 ms from process start for the instance to become reachable.
        int endTime = Environment.TickCount + 20000;

        /* Connect to the remote instance and check if it is still running */
        do
        {
          // Also serves as the 100 ms pause between attempts, so the loop makes about 200 attempts
          // at most. An early exit means the instance can never be reached.
          if (wupload.WaitForExit(100))
          {
            throw new RemotingException(RemotingErrorCode.CouldNotStartInstance,
              "SydaRio exited before we could communicate with it.");
          }

          /* No TryCreate because we explicitly want to connect to an instance
           * with a certain URL. */
          RemotingInstance ri = new RemotingInstance(url, this);
          // A fresh wrapper is made on each attempt, and the first one whose Update succeeds is
          // returned.
          if (ri.Update())
          {
            return ri;
          }

          Trace.WriteLine(".");
        } while (Environment.TickCount < endTime);
      }

      // On timeout the started process keeps running; disposing the Process object only releases
      // the handle.
      return null;
    }

    /// <summary>
    /// Registers an instance in the manager so that it can be accessed
    /// by <see cref="GetInstance"/>.
    /// </summary>
    /// <param name="instance">The instance to register.</param>
    public void Register(RemotingInstance instance)
    {
      // Duplicate identifiers are ignored and the first registered instance is kept.
      if (!_instances.ContainsKey(instance.Identifier))
      {
        _instances.Add(instance.Identifier, instance);
      }
    }

    /// <summary>
    /// Unregisters an instance. Call this if you want to dispose an instance.
    /// </summary>
    /// <param name="instance">The instance to unregister.</param>
    public void Unregister(RemotingInstance instance)
    {
      // Removing an identifier that is not registered does nothing.
      _instances.Remove(instance.Identifier);
    }

    /// <summary>
    /// Returns a previously registered instance ("registered" means that
    /// the manager already created an instance that wraps the instance
    /// identified by the url).
    /// </summary>
    /// <param name="identifier">The identification url (<see cref="EnumerateInstances"/>)
    /// of the instance to return.</param>
    /// <returns><see cref="RemotingInstance"/> corresponding to the instance with
    /// the passed id.</returns>
    public RemotingInstance GetInstance(string identifier)
    {
      RemotingInstance ri = null;
      // TryGetValue throws on a null key, hence the guard.
      if (identifier != null && _instances.TryGetValue(identifier, out ri))
      {
        return ri;
      }

      return null;
    }

    /// <summary>
    /// Gets the path of the SydaRio executable to use.
    /// </summary>
    /// <param name="wuploadExecutablePath">Path of the SydaRio executable.</param>
    /// <returns>Given path if it is not null or empty, path to most recent
    /// SydaRio version if found, <c>null</c> otherwise.</returns>
    private string FindExecutablePath(string wuploadExecutablePath)
    {
      const string uninstallKey = @"Software\Microsoft\Windows\CurrentVersion\Uninstall\{ACCA8DD2-D506-4BA9-9669-94474721D8E6}_is1";

      // wuploadPath will be used, if it is not empty (by default it is empty)
      if (string.IsNullOrEmpty(wuploadExecutablePath))
      {
        // Identify wuploadPath
        string sydaRioInstallDir = null;

        Microsoft.Win32.RegistryKey rk64 = null;
        Microsoft.Win32.RegistryKey rk64WUKey = null;
        try
        {
          try
          {
            rk64 = Microsoft.Win32.RegistryKey.OpenBaseKey(
              Microsoft.Win32.RegistryHive.CurrentUser, Microsoft.Win32.RegistryView.Registry64);
            rk64WUKey = rk64.OpenSubKey(uninstallKey, false);
            sydaRioInstallDir = rk64WUKey.GetValue("InstallLocation").ToString();
          }
          catch (Exception)
          {
            using (Microsoft.Win32.RegistryKey retryBaseKey = Microsoft.Win32.RegistryKey.OpenBaseKey(
              Microsoft.Win32.RegistryHive.CurrentUser, Microsoft.Win32.RegistryView.Registry64))
            {
              using (Microsoft.Win32.RegistryKey retryWUKey = retryBaseKey.OpenSubKey(uninstallKey, false))
              {
                sydaRioInstallDir = retryWUKey?.GetValue("InstallLocation")?.ToString();
              }
            }
          }
        }
        finally
        {
          // Releases the keys from the first attempt whether or not it succeeded.
          if (rk64WUKey != null)
          {
            rk64WUKey.Dispose();
          }

          if (rk64 != null)
          {
            rk64.Dispose();
          }
        }

        // If no install location was found, the path stays null or empty. The check below then
        // fails and reports CouldNotFindSydaRio.
        if (!string.IsNullOrEmpty(sydaRioInstallDir))
        {
          wuploadExecutablePath = Path.Combine(sydaRioInstallDir, "SydaRio.exe");
        }
      }

      /* Check if the executable is there and if it has at least version 1.10.0.8. */
      try
      {
        FileVersionInfo fvi = FileVersionInfo.GetVersionInfo(wuploadExecutablePath);
        Version requiredVersion = new Version(1, 10, 0, 8);

        if (!fvi.ProductName.Contains("SydaRio") || (
          Version.Parse(fvi.ProductVersion) < requiredVersion))
        {
          throw new RemotingException(RemotingErrorCode.CouldNotFindSydaRio,
            string.Format("Cannot find suitable SydaRio executable at '{0}'. Version " +
            "{1} is required ({2} found).", wuploadExecutablePath, requiredVersion, fvi.ProductVersion));
        }
      }
      catch (RemotingException)
      {
        // Rethrown as is so the message with required and found versions is not replaced by the
        // generic one.
        throw;
      }
      catch (Exception ex)
      {
        throw new RemotingException(RemotingErrorCode.CouldNotFindSydaRio,
          string.Format("Cannot find suitable SydaRio executable at '{0}'.", wuploadExecutablePath), ex);
      }

      return wuploadExecutablePath;
    }

    #region IDisposable Implementation
    /// <summary>
    /// Performs Dispose actions.
    /// </summary>
    protected virtual void Dispose(bool disposing)
    {
    }
    
    /// <summary>
    /// Performs Dispose actions.
    /// </summary>
    public void Dispose()
    {
      Dispose(true);
      GC.SuppressFinalize(this);
    }
    #endregion
  }
}
