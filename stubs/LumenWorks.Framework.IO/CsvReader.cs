// Stands for LumenWorks.Framework.IO.Csv.CsvReader (the LumenWorks CSV reader, not served here):
// a small reader of delimited (comma by default) records with double-quoted fields, with only the
// members the site calls.
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace LumenWorks.Framework.IO.Csv
{
    /// <summary>
    /// Reads a CSV text record by record; the first record holds the field headers when
    /// hasHeaders is set.
    /// </summary>
    public class CsvReader : IDisposable
    {
        private readonly TextReader _reader;
        private readonly bool _hasHeaders;
        private readonly char _delimiter;
        private string[] _headers;
        private string[] _record;
        private bool _started;

        public CsvReader(TextReader reader, bool hasHeaders)
            : this(reader, hasHeaders, ',')
        {
        }

        public CsvReader(TextReader reader, bool hasHeaders, char delimiter)
        {
            _reader = reader;
            _hasHeaders = hasHeaders;
            _delimiter = delimiter;
        }

        /// <summary>
        /// The number of fields of the first record.
        /// </summary>
        public int FieldCount
        {
            get
            {
                Start();
                return _headers != null ? _headers.Length : (_record != null ? _record.Length : 0);
            }
        }

        public string this[int field]
        {
            get { return _record != null && field < _record.Length ? _record[field] : null; }
        }

        /// <summary>
        /// Copies the fields of the current record into array.
        /// </summary>
        public void CopyCurrentRecordTo(string[] array)
        {
            if (_record == null)
            {
                throw new InvalidOperationException("No current record.");
            }
            Array.Copy(_record, array, Math.Min(_record.Length, array.Length));
        }

        public string[] GetFieldHeaders()
        {
            Start();
            return _headers ?? new string[0];
        }

        public bool ReadNextRecord()
        {
            if (!_started)
            {
                Start();
                if (!_hasHeaders && _record != null)
                {
                    return true;
                }
            }
            _record = ReadRecord();
            // A record with fewer fields than the first is refused, as the library does by default
            // (its MissingFieldCsvException).
            if (_record != null && _record.Length < FieldCount)
            {
                throw new InvalidDataException("The record has " + _record.Length + " of " + FieldCount + " fields.");
            }
            return _record != null;
        }

        public void Dispose()
        {
            _reader.Dispose();
        }

        private void Start()
        {
            if (_started)
            {
                return;
            }
            _started = true;
            _record = ReadRecord();
            if (_hasHeaders)
            {
                _headers = _record ?? new string[0];
                _record = null;
            }
        }

        private string[] ReadRecord()
        {
            string line = _reader.ReadLine();
            while (line != null && line.Length == 0)
            {
                line = _reader.ReadLine();
            }
            if (line == null)
            {
                return null;
            }
            var fields = new List<string>();
            var field = new StringBuilder();
            bool quoted = false;
            for (int i = 0; ; i++)
            {
                if (i == line.Length)
                {
                    if (!quoted)
                    {
                        break;
                    }
                    // A quoted field runs on over the line break.
                    string next = _reader.ReadLine();
                    if (next == null)
                    {
                        break;
                    }
                    field.Append('\n');
                    line = next;
                    i = -1;
                    continue;
                }
                char c = line[i];
                if (quoted)
                {
                    if (c == '"' && i + 1 < line.Length && line[i + 1] == '"')
                    {
                        field.Append('"');
                        i++;
                    }
                    else if (c == '"')
                    {
                        quoted = false;
                    }
                    else
                    {
                        field.Append(c);
                    }
                }
                else if (c == '"')
                {
                    quoted = true;
                }
                else if (c == _delimiter)
                {
                    fields.Add(field.ToString());
                    field.Clear();
                }
                else
                {
                    field.Append(c);
                }
            }
            fields.Add(field.ToString());
            return fields.ToArray();
        }
    }
}
