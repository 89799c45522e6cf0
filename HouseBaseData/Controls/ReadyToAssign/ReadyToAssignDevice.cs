/*
 * In-memory implementation of IHBReadyToAssignDevice. Plain auto-properties hold the entry's
 * display texts, addressing fields and type fields. A private string dictionary holds named
 * parameters, which can be read as text, int or ulong.
 */
using HouseBaseData.Enum;
using System;
using System.Collections.Generic;

namespace HouseBaseData.Controls.ReadyToAssign
{
    /// <summary>
    ///     for fast access to known parameters of ReadyToAssignDevice
    /// </summary>
    public class ReadyToAssignDevice : IHBReadyToAssignDevice
    {
        public DisplayStringWithResourcesData DisplayTitle { get; set; }

        public DisplayStringWithResourcesData DisplayDescription { get; set; }

        public DisplayStringWithResourcesData DisplayInfo1 { get; set; }

        public DisplayStringWithResourcesData DisplayInfo2 { get; set; }

        public string Info { get; set; }

        public DateTime FirstSeen { get; set; }

        public HouseBaseType TypeInHouseBase { get; set; }

        public string ImageType { get; set; }

        public string SmartIconType { get; set; }

        public string Interface { get; set; }

        public string DeviceAddress { get; set; }

        public string Address { get; set; }

        public int Channel { get; set; }

        public string InterfaceType { get; set; }

        public string DeviceType { get; set; }

        public string DeviceId { get; set; }

        public bool IsHiddenByUser { get; set; }

        public bool IsHiddenBySystem { get; set; }

        public DisplayCanIdentifyData DisplayCanIdentify { get; set; }

        public string ParametersPath { get; }

        public void ClearParameters()
        {
            _parameters.Clear();
        }

        /// <summary>
        /// The indexer adds a new key or overwrites an existing one, so setting the same name twice
        /// keeps only the last value.
        /// </summary>
        public void SetParameter(string paramName, string value)
        {
            _parameters[paramName] = value;
        }

        /// <summary>
        /// A missing name returns null instead of throwing KeyNotFoundException.
        /// </summary>
        public string GetParameter(string paramName)
        {
            if (!_parameters.ContainsKey(paramName))
            {
                return null;
            }

            return _parameters[paramName];
        }
        /// <summary>
        /// Returns null both when the name is missing and when the text is not an integer. For
        /// example, "42" gives 42, while "4.2" or "" gives null.
        /// </summary>
        public int? GetParameterAsInt(string paramName)
        {
            if (!_parameters.ContainsKey(paramName))
            {
                return null;
            }

            if (int.TryParse(_parameters[paramName], out int val))
            {
                return val;
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Uses the same null rules as GetParameterAsInt. "-1" gives null because ulong has no
        /// negative values, while "18446744073709551615" parses.
        /// </summary>
        public ulong? GetParameterAsUlong(string paramName)
        {
            if (!_parameters.ContainsKey(paramName))
            {
                return null;
            }

            if (ulong.TryParse(_parameters[paramName], out ulong val))
            {
                return val;
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Uses the default string comparer, so names are case-sensitive: "Address" and "address"
        /// are separate parameters.
        /// </summary>
        private Dictionary<string, string> _parameters = new Dictionary<string, string>();

        public string EntryName { get; }
    }
}
