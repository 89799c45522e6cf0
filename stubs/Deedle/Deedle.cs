// Stands for the Deedle data-frame library, which is served here only for net10.0 and so cannot
// be used on net48. It holds only what HouseBaseData's meteo history calls: series built from
// key/value pairs, resampling by an equivalence of keys, the statistics of one series, and a
// frame built from records whose columns are read back as series of double.
using System;
using System.Collections.Generic;
using System.Linq;

namespace Deedle
{
    public static class KeyValue
    {
        public static KeyValuePair<TKey, TValue> Create<TKey, TValue>(TKey key, TValue value)
        {
            return new KeyValuePair<TKey, TValue>(key, value);
        }
    }

    /// <summary>
    /// An ordered series of observations; the keys keep the order they were given in.
    /// </summary>
    public class Series<TKey, TValue>
    {
        private readonly List<KeyValuePair<TKey, TValue>> _observations;

        public Series(IEnumerable<KeyValuePair<TKey, TValue>> observations)
        {
            _observations = observations.ToList();
        }

        public IEnumerable<KeyValuePair<TKey, TValue>> Observations
        {
            get { return _observations; }
        }

        public IEnumerable<TKey> Keys
        {
            get { return _observations.Select(kvp => kvp.Key); }
        }

        public IEnumerable<TValue> Values
        {
            get { return _observations.Select(kvp => kvp.Value); }
        }

        public int ValueCount
        {
            get { return _observations.Count; }
        }

        public TKey FirstKey()
        {
            return _observations.First().Key;
        }

        /// <summary>
        /// Groups the observations whose keys map to the same new key; each group keeps its
        /// observations as a series, in the order of the first key of each group.
        /// </summary>
        public Series<TNewKey, Series<TKey, TValue>> ResampleEquivalence<TNewKey>(Func<TKey, TNewKey> keyProjection)
        {
            return new Series<TNewKey, Series<TKey, TValue>>(
                _observations.GroupBy(kvp => keyProjection(kvp.Key))
                    .Select(group => new KeyValuePair<TNewKey, Series<TKey, TValue>>(group.Key, new Series<TKey, TValue>(group))));
        }

        public Series<TKey, TResult> Select<TResult>(Func<KeyValuePair<TKey, TValue>, TResult> selector)
        {
            return new Series<TKey, TResult>(_observations.Select(kvp => new KeyValuePair<TKey, TResult>(kvp.Key, selector(kvp))));
        }
    }

    public static class SeriesExtensions
    {
        public static Series<TKey, TValue> ToSeries<TKey, TValue>(this IEnumerable<KeyValuePair<TKey, TValue>> observations)
        {
            return new Series<TKey, TValue>(observations);
        }

        public static TValue FirstValue<TKey, TValue>(this Series<TKey, TValue> series)
        {
            return series.Values.First();
        }

        public static TValue LastValue<TKey, TValue>(this Series<TKey, TValue> series)
        {
            return series.Values.Last();
        }

        public static double Mean<TKey>(this Series<TKey, float> series)
        {
            return series.Values.Average(value => (double)value);
        }

        public static double Max<TKey>(this Series<TKey, float> series)
        {
            return series.Values.Max();
        }

        public static double Min<TKey>(this Series<TKey, float> series)
        {
            return series.Values.Min();
        }
    }

    public static class Frame
    {
        /// <summary>
        /// One column per public property of the records, named like the property.
        /// </summary>
        public static Frame<TRowKey, string> FromRecords<TRowKey, TRecord>(Series<TRowKey, TRecord> records)
        {
            var columns = new Dictionary<string, Series<TRowKey, double>>();
            foreach (var property in typeof(TRecord).GetProperties())
            {
                columns[property.Name] = records.Select(kvp => Convert.ToDouble(property.GetValue(kvp.Value, null)));
            }
            return new Frame<TRowKey, string>(columns);
        }
    }

    public class Frame<TRowKey, TColumnKey>
    {
        private readonly Dictionary<TColumnKey, Series<TRowKey, double>> _columns;

        public Frame(Dictionary<TColumnKey, Series<TRowKey, double>> columns)
        {
            _columns = columns;
        }

        /// <summary>
        /// The column of that name; an unknown name throws KeyNotFoundException.
        /// </summary>
        public Series<TRowKey, double> this[TColumnKey column]
        {
            get
            {
                Series<TRowKey, double> series;
                if (!_columns.TryGetValue(column, out series))
                    throw new KeyNotFoundException("The column '" + column + "' is not in the frame.");
                return series;
            }
        }
    }
}
