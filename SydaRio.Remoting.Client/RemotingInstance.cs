using System;
using SydaRio.Remoting.Interface;

namespace SydaRio.Remoting.Client
{
	/// <summary>
	/// Wrapper, für eine <see cref="SydaRio.Remoting.Interface.ISydaRioInstance"/> mit der eine Verbindung besteht.
	/// </summary>
	class RemotingInstance : IDisposable
	{
		bool _hasImmutable = false;

		/// <summary>
		/// Identifier, welcher im Konstruktor gesetzt wurde.
		/// </summary>
		string _identifier;
		int _progress = 0;
		State _state;
		string _logFilePath;
		string _resultText;
		int _logEntryCount;
		ISydaRioInstance _instance;
		RemotingManager _manager;
		Version _version;

		public RemotingInstance(string identifier, RemotingManager manager)
		{
			this._identifier = identifier;
			this._manager = manager;

			if (_manager != null)
				_manager.Register(this);

			// GetObject only builds a proxy without contacting the instance, so an unreachable
			// identifier surfaces on the first call. The URL must match the IPC port name the
			// instance listens on.
			_instance = Activator.GetObject(typeof(ISydaRioInstance), string.Format("ipc://SydaRio.Remoting.{0}/RemotingInstance", _identifier)) as ISydaRioInstance;
		}

		void UnregisterFromManager()
		{
			if (_manager != null)
				_manager.Unregister(this);
		}

		/// <summary>
		/// Aktualisiert die Werte, die sich nach dem initialen setzen nicht mehr ändern sollten.
		/// </summary>
		public bool UpdateImmutable()
		{
			try
			{
				if (!_hasImmutable)
				{
					this._logFilePath = _instance.LogFilePath;
					this._version = _instance.Version;

					// Set only after both reads succeed, so a failed read makes the next call
					// retry both.
					_hasImmutable = true;
				}
			}
			catch (Exception)
			{
				return false;
			}

			return true;
		}

		/// <summary>
		/// Aktualisiert alle Werte
		/// </summary>
		public bool Update()
		{
			try
			{
				// The result is ignored: a failed read here does not stop polling the other
				// values.
				UpdateImmutable();
				// If a read throws, fields already read keep their new values and the rest keep
				// the old ones.
				this._progress = _instance.Progress;
				this._state = _instance.State;
				this._resultText = _instance.ResultText;
				this._logEntryCount = _instance.LogEntryCount;

			}
			catch (Exception ex)
			{
				System.Diagnostics.Trace.WriteLine(ex.ToString());
				return false;
			}

			return true;
		}

		/// <summary>
		/// Signalisiert der dahintersitzenden Instanz, sich zu schließen.
		/// </summary>
		public bool Close()
		{

			try
			{
				_instance.Close();
			}
			catch (Exception ex)
			{
				System.Diagnostics.Trace.WriteLine(ex.ToString());
				return false;
			}

			return true;
		}

		/// <summary>
		/// Signalisiert der dahintersitzenden Instanz sich abzubrechen.
		/// </summary>
		public bool Cancel()
		{
			// Unlike Show, Hide and Close, a remoting exception here reaches the caller.
			return _instance.Cancel();
		}

		/// <summary>
		/// Zeigt die dahintersitzende Instanz an.
		/// </summary>
		public bool Show()
		{
			try
			{
				return _instance.Show();
			}
			catch (Exception ex)
			{
				System.Diagnostics.Trace.WriteLine(ex.ToString());
				return false;
			}
		}

		/// <summary>
		/// Versteckt die dahintersitzende Instanz
		/// </summary>
		public bool Hide()
		{
			try
			{
				return _instance.Hide();
			}
			catch (Exception ex)
			{
				System.Diagnostics.Trace.WriteLine(ex.ToString());
				return false;
			}
		}

		public int Progress
		{
			get { return _progress; }
			private set { _progress = value; }
		}

		public String Identifier
		{
			get { return _identifier; }
		}

		public State State
		{
			get { return _state; }
		}

		public string ResultText
		{
			get { return _resultText; }
		}

		public string GetLogEntry(int index)
		{
			try
			{
				return _instance.GetLogEntry(index);
			}
			catch (Exception)
			{
				// Any failure, including an index outside the entry count, yields null.
				return null;
			}
		}

		public int LogEntryCount
		{
			get { return _logEntryCount; }
		} 
			
		public Version Version
		{
			get { return _version; }
		}
		#region IDisposable Members

		protected virtual void Dispose(bool disposing)
		{
			// Only unregisters from the manager; the remote instance is not closed.
			if (disposing)
				UnregisterFromManager();
		}

		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
		#endregion
	}
}
