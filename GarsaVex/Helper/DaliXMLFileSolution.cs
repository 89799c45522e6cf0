/*
 * Maps a solution XML document onto classes for XmlSerializer. Solution is the root, holding one
 * ConnectionSettings element, an IsCs3Export text element and any number of Project entries, with
 * every value kept as a string.
 */
using System.Collections.Generic;
using System.Xml.Serialization;

namespace GarsaVex.Helper
{
    public class DaliXMLFileSolution
    {
        [XmlRoot(ElementName = "ConnectionSettings")]
        public class ConnectionSettings
        {
            [XmlAttribute(AttributeName = "Address")]
            public string Address { get; set; }
            [XmlAttribute(AttributeName = "ConnectionType")]
            public string ConnectionType { get; set; }
            [XmlAttribute(AttributeName = "LastIpAddress")]
            public string LastIpAddress { get; set; }
            [XmlAttribute(AttributeName = "LastSerialAddress")]
            public string LastSerialAddress { get; set; }
        }

        /// <summary>
        /// This Project is a separate class from the one in DaliXMLFileModule and holds only the
        /// Path and IsActive attributes.
        /// </summary>
        [XmlRoot(ElementName = "Project")]
        public class Project
        {
            [XmlAttribute(AttributeName = "Path")]
            public string Path { get; set; }
            [XmlAttribute(AttributeName = "IsActive")]
            public string IsActive { get; set; }
        }

        [XmlRoot(ElementName = "Solution")]
        public class Solution
        {
            [XmlElement(ElementName = "ConnectionSettings")]
            public ConnectionSettings ConnectionSettings { get; set; }
            [XmlElement(ElementName = "IsCs3Export")]
            public string IsCs3Export { get; set; }
            /// <summary>
            /// Repeated Project elements sit directly under Solution, with no wrapper element, and
            /// fill this list in file order.
            /// </summary>
            [XmlElement(ElementName = "Project")]
            public List<Project> Project { get; set; }
        }
    }
}
