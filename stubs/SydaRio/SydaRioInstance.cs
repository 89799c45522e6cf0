// Stand-in for the SydaRio program: the instance it publishes over IPC (see Program.cs).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading;
using SydaRio.Remoting.Interface;

namespace SydaRio
{
    internal class SydaRioInstance : MarshalByRefObject, ISydaRioInstance
    {
        private static readonly TimeSpan StepTime = TimeSpan.FromSeconds(1);

        private readonly List<string> _log = new List<string>();
        private readonly ManualResetEvent _cancel = new ManualResetEvent(false);
        private readonly ManualResetEvent _close = new ManualResetEvent(false);
        private readonly string _extraLog;
        private volatile int _progress;
        private volatile State _state = State.Inactive;
        private volatile string _resultText = "";

        public SydaRioInstance(string extraLog)
        {
            _extraLog = extraLog;
        }

        public string LogFilePath => _extraLog;

        public Version Version => GetType().Assembly.GetName().Version;

        public int Progress => _progress;

        public State State => _state;

        public string ResultText => _resultText;

        public int LogEntryCount
        {
            get
            {
                lock (_log)
                    return _log.Count;
            }
        }

        public string GetLogEntry(int index)
        {
            lock (_log)
                return _log[index];
        }

        public void Close()
        {
            _cancel.Set();
            _close.Set();
        }

        public bool Cancel()
        {
            if (_state != State.Preparing && _state != State.Active)
                return false;
            _state = State.Cancelling;
            _cancel.Set();
            return true;
        }

        public bool Show() => true;

        public bool Hide() => true;

        public override object InitializeLifetimeService() => null;

        /// <summary>
        /// Runs the configuration file: one step per non-empty line.
        /// </summary>
        public void Run(string configuration)
        {
            _state = State.Preparing;
            var name = Path.GetFileName(configuration);
            string[] steps;
            try
            {
                steps = File.ReadAllLines(configuration).Select(l => l.Trim()).Where(l => l.Length > 0).ToArray();
            }
            catch (Exception e)
            {
                Finish(State.Error, string.Format("Configuration '{0}' could not be read: {1}", name, e.Message));
                return;
            }
            if (steps.Length == 0)
            {
                Finish(State.Error, string.Format("Configuration '{0}' has no steps.", name));
                return;
            }
            if (_state == State.Preparing)
                _state = State.Active;
            Log(string.Format("Running configuration '{0}' ({1} steps).", name, steps.Length));
            for (var i = 0; i < steps.Length; i++)
            {
                if (_cancel.WaitOne(StepTime))
                {
                    Finish(State.Cancelled, string.Format("Configuration '{0}' cancelled after {1} of {2} steps.", name, i, steps.Length));
                    return;
                }
                Log(string.Format("Step {0}/{1}: {2}", i + 1, steps.Length, steps[i]));
                _progress = (i + 1) * 100 / steps.Length;
            }
            Finish(State.Success, string.Format("Configuration '{0}' completed ({1} steps).", name, steps.Length));
        }

        public void WaitForClose(TimeSpan timeout)
        {
            _close.WaitOne(timeout);
        }

        private void Finish(State state, string resultText)
        {
            Log(string.Format("Finished: {0}.", state));
            _resultText = resultText;
            _state = state;
        }

        private void Log(string line)
        {
            lock (_log)
                _log.Add(line);
            if (!string.IsNullOrEmpty(_extraLog))
                File.AppendAllText(_extraLog, string.Format("{0:yyyy-MM-dd HH:mm:ss} {1}{2}", DateTime.Now, line, Environment.NewLine));
        }
    }
}
