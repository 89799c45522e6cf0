using System;
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace HouseBaseData.Log
{
    /// <summary>
    /// Collects log lines in memory and appends them to "&lt;folder&gt;&lt;name&gt;.txt" on FlushLog;
    /// with dailyFile the file name starts with the date, e.g. "2019-07-19-name.txt".
    /// </summary>
    public class LogWriter
    {
        private readonly string _folder;
        private readonly string _name;
        private readonly bool _dailyFile;
        private readonly List<string> _lines = new List<string>();

        public LogWriter(string folder, string name, bool dailyFile)
        {
            _folder = folder;
            _name = name;
            _dailyFile = dailyFile;
        }

        public void WriteToLog(string text)
        {
            lock (_lines)
            {
                _lines.Add(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "  " + text);
            }
        }

        public void FlushLog()
        {
            lock (_lines)
            {
                if (_lines.Count == 0)
                    return;
                var fileName = (_dailyFile ? DateTime.Now.ToString("yyyy-MM-dd") + "-" : string.Empty) + _name + ".txt";
                Directory.CreateDirectory(_folder);
                File.AppendAllText(Path.Combine(_folder, fileName), string.Join(Environment.NewLine, _lines) + Environment.NewLine, Encoding.Default);
                _lines.Clear();
            }
        }
    }
}
