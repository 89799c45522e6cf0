using System;
using System.Collections.Generic;
using HouseBaseData;

namespace GarsaVex.Helper
{
    /// <summary>
    /// Converts brightness between linear and curved values by piecewise linear interpolation over
    /// support points read from the node's DimmerCurve file table.
    /// </summary>
    internal class DimmerHelper
    {
        /// <summary>
        /// Stati der Instanz
        /// </summary>
        public enum EState
        {
            /// <summary>
            /// OK
            /// </summary>
            Ok,
            /// <summary>
            /// Configdatei noch nicht gelesen
            /// </summary>
            ConfigFileNotRead,
            /// <summary>
            /// Configdatei existiert nicht
            /// </summary>
            ConfigFileNotExist,
            /// <summary>
            /// Fehler beim Lesen
            /// </summary>
            ErrorReadConfigFile,
            /// <summary>
            /// Fehler beim Parsen
            /// </summary>
            ErrorParseConfigFile
        }
        /// <summary>
        /// Node des Dimmers mit der Filetable
        /// </summary>
        private readonly HBNode _hbaDimmer;

        /// <summary>
        /// Faktor für die Genauigkeit
        /// </summary>
        private const uint Multiplikator = 1000;

        /// <summary>
        /// Name der Filetable für die Kennline
        /// </summary>
        public const string Filenamecurve = "DimmerCurve";

        /// <summary>
        /// Stützpunkte für linearen Wert
        /// </summary>
        private List<uint> _xCurvePoints = new List<uint>();

        /// <summary>
        /// Stützpunkte für Kennlinienwert
        /// </summary>
        private List<uint> _yCurvePoints = new List<uint>();

        /// <summary>
        /// Stützpunkte für linearen Wert
        /// </summary>
        private List<uint> _xCurvePointsMulti = new List<uint>();

        /// <summary>
        /// Stützpunkte für Kennlinienwert
        /// </summary>
        private List<uint> _yCurvePointsMulti = new List<uint>();

        /// <summary>
        /// Anzahl der Stützpunkte
        /// </summary>
        private int lang = 0;

        /// <summary>
        /// Status handling
        /// </summary>
        private EState _state = EState.ConfigFileNotRead;

        /// <summary>
        /// Konstruktor für EIBDimmer
        /// </summary>
        /// <param name="hbaDimmer">note des Dimmers mit der Filetable</param>
        public DimmerHelper(HBNode hbaDimmer)
        {
            _hbaDimmer = hbaDimmer;
        }

        /// <summary>
        /// Statusabfrage aussenliegend
        /// </summary>
        public bool IsStateOk
        {
            get { return _state == EState.Ok; }
        }

        /// <summary>
        /// Filetable einlesen
        /// </summary>
        /// <returns>Erfolg ja nein</returns>
        public bool ReadConfigFile()
        {
            // Without the node or its curve table the state stays not OK, and both conversions
            // return the input unchanged.
            if (_hbaDimmer == null || !_hbaDimmer.ExistsText(Filenamecurve))
            {
                _state = EState.ConfigFileNotExist;
                return false;
            }
            var linien = _hbaDimmer.ReadAllLines(Filenamecurve, "", false, StringSplitOptions.RemoveEmptyEntries);
            // Exactly two non-empty lines are expected, one starting with "x;" and one with "y;",
            // in either order.
            if (linien.Count != 2)
            {
                _state = EState.ErrorReadConfigFile;
                return false;
            }
            _xCurvePoints.Clear();
            _yCurvePoints.Clear();
            _xCurvePointsMulti.Clear();
            _yCurvePointsMulti.Clear();
            // Each line is tried against both prefixes; only the matching call adds points, so the
            // false results are ignored on purpose.
            foreach (var item in linien)
            {
                if (!TryParseXY(item, "x", _xCurvePoints)) { }
                if (!TryParseXY(item, "y", _yCurvePoints)) { }
            }
            lang = _xCurvePoints.Count;
            // Every x point needs a y partner; with unequal counts lang becomes -1 and the state
            // records a parse error.
            if (lang != _yCurvePoints.Count)
            {
                lang = -1;
                _state = EState.ErrorParseConfigFile;
                return false;
            }
            //Stützpunkte mit Multiplikator multiplizieren um genauer zu rechnen
            foreach (var item in _xCurvePoints)
            {
                // Example: the point 128 becomes 128000, so interpolation keeps three decimal
                // places before the last division.
                _xCurvePointsMulti.Add((uint)(item * Multiplikator));
            }
            foreach (var item in _yCurvePoints)
            {
                _yCurvePointsMulti.Add((uint)(item * Multiplikator));
            }
            _state = EState.Ok;
            return true;
        }

        /// <summary>
        /// Stützpunkte aus Zeile in Liste einfügen
        /// </summary>
        /// <param name="item">ganze Zeile</param>
        /// <param name="XorY">der Wert welcher gerade gesucht wird: x oder y</param>
        /// <param name="ListXorY">somit welche Liste gemeint ist</param>
        /// <returns>Erfolg</returns>
        private bool TryParseXY(string item, string XorY, List<uint> ListXorY)
        {
            // Prefix matching ignores case, and the prefix is cut off by its length.
            if (item.ToLower().StartsWith(XorY.ToLower() + ";"))
            {
                var tmp = item.Substring(XorY.Length + 1);
                var split = tmp.Split(new[] { ';' });
                foreach (var zahl in split)
                {
                    uint z;
                    if (uint.TryParse(zahl, out z))
                    {
                        ListXorY.Add(z);
                    }
                    else
                    {
                        _state = EState.ErrorParseConfigFile;
                        return false;
                    }
                }
            }
            else
            {
                return false;
            }
            return true;
        }

        /// <summary>
        /// Jetzt Multiplizeren wir mit 1000 und rechnen genau.
        /// Ang. gesucht anzahl Tipress.
        /// Um den Genauigkeitsverlust niederzuhalten, wird der lineare Wert zuerst
        /// mit 1000 multipliziert (siehe uiMultiplikator) um x und Kennlinenwert
        /// auf 1000 Promille genau zu rechnen. Erst ganz am Ende wird wieder auf
        /// den Wert 0..255 skaliert. 
        /// Normale Rechnung: Value = (x-x0)*(y1-y0)/(x1-x0)+y0;
        /// Angepaßt auf C# Code = Y = ybasis - (Xbasis-x) * (Ybasis-Ybefore) / (Xbasis-Xbefore)
        /// </summary>
        /// <param name="value">Linearer Wert 0..255</param>
        /// <returns>Kennlinenwert 0..255</returns>
        public byte LinearToCurve(byte value)
        {
            if (_state != EState.Ok)
            {
                return value;
            }
            // Example: 100 becomes 100000. The search finds the first point at or above x; if none
            // is found the last segment is used and x is limited to the last point.
            uint x = (uint)(value * Multiplikator); //erst multiplikator um genauer zu rechnen
            int Index = lang - 1;
            if (Index < 1)
            {
                return value;
            }
            for (int i = 1; i < lang; i++)
            {
                if (x <= _xCurvePointsMulti[i])
                {
                    Index = i;
                    break;
                }
            }
            if (x > _xCurvePointsMulti[Index])
            {
                x = _xCurvePointsMulti[Index];
            }
            // With points (64,32) and (128,96), 100 becomes 96000 - 28000*64000/64000 = 68000, so
            // the result is 68. The products are computed as long so they do not wrap.
            uint value1 = (uint)((long)_yCurvePointsMulti[Index] - ((long)_xCurvePointsMulti[Index] - x) * ((long)_yCurvePointsMulti[Index] - _yCurvePointsMulti[Index - 1]) / ((long)_xCurvePointsMulti[Index] - _xCurvePointsMulti[Index - 1]));
            return (byte)(value1 / Multiplikator); //wieder auf Byte Wert umrechnen
        }

        /// <summary>
        /// Jetzt Multiplizeren wir mit 1000 und rechnen genau.
        /// Ang. Haben ab dem Stufenschalter die Werte. rechnen wir sie zurück.
        /// Normale Rechnung:
        /// x = ((x1*y-x1*y2)+(x*x2-y*x2)) / (y1-y2);
        /// </summary>
        /// <param name="value">Kennlinie 0..255</param>
        /// <returns>Linearer Wert 0..255</returns>
        public byte CurveToLinear(byte value)
        {
            if (_state != EState.Ok)
            {
                return value;
            }
            // The mirror search runs over the y points, so the y points must rise for the match to
            // be meaningful.
            uint wert = (uint)(value * Multiplikator); //erst multiplikator um genauer zu rechnen
            int Index = lang - 1;
            if (Index < 1)
            {
                return value;
            }
            for (int i = 1; i < lang; i++)
            {
                if (wert <= _yCurvePointsMulti[i])
                {
                    Index = i;
                    break;
                }
            }
            if (wert > _yCurvePointsMulti[Index])
            {
                wert = _yCurvePointsMulti[Index];
            }
            // The products are formed as long: in uint, a difference below zero would wrap around
            // instead of going negative.
            long a = (long)_xCurvePointsMulti[Index - 1] * wert;
            long b = (long)_xCurvePointsMulti[Index - 1] * _yCurvePointsMulti[Index];
            long Ob = a - b;
            long c = (long)_yCurvePointsMulti[Index - 1] * _xCurvePointsMulti[Index];
            long d = (long)wert * _xCurvePointsMulti[Index];
            long Mu = c - d;
            // This divisor is y[i-1] - y[i], which is negative for rising curves; when two
            // neighbouring y points are equal the lower x point is used.
            long nZaehler = (long)_yCurvePointsMulti[Index - 1] - _yCurvePointsMulti[Index];
            uint value1 = nZaehler == 0 ? _xCurvePointsMulti[Index - 1] : (uint)((Ob + Mu) / nZaehler);
            return (byte)(value1 / Multiplikator); //wieder auf Byte Wert umrechnen
        }
    }
}
