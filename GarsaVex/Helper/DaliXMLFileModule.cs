/*
 * Maps a project XML document onto classes for System.Xml.Serialization. Project is the root, and
 * every other class is reached from it through its Groups, SensorGroups, Scenes, Devices and Lines
 * properties. Each nested class stands for one element: XmlAttribute properties bind to that
 * element's attributes and XmlElement properties bind to its child elements, matched by the given
 * names. Every leaf value, numbers and flags included, is kept as a string, so any parsing is left
 * to the caller. Device controls nest through Children and sections nest through Sections, so both
 * trees can go to any depth.
 */
using System.Collections.Generic;
using System.Xml.Serialization;

namespace GarsaVex.Helper
{
    public class DaliXMLFileModule
    {
        /// <summary>
        /// Group is used both inside Groups and inside SensorGroups, so both lists share one shape:
        /// Name and Index attributes plus one DeviceNames child.
        /// </summary>
        [XmlRoot(ElementName = "Group")]
        public class Group
        {
            [XmlAttribute(AttributeName = "Name")]
            public string Name { get; set; }
            /// <summary>
            /// Index is raw attribute text: a value such as "3" stays the string "3", and a missing
            /// attribute leaves the property null.
            /// </summary>
            [XmlAttribute(AttributeName = "Index")]
            public string Index { get; set; }
            [XmlElement(ElementName = "DeviceNames")]
            public DeviceNames DeviceNames { get; set; }
        }

        [XmlRoot(ElementName = "DeviceNames")]
        public class DeviceNames
        {
            /// <summary>
            /// XmlElement on a List makes each &lt;string&gt; child of DeviceNames one entry, in
            /// document order, with no wrapper element around them.
            /// </summary>
            [XmlElement(ElementName = "string")]
            public List<string> String { get; set; }
        }

        [XmlRoot(ElementName = "Children")]
        public class Children
        {
            /// <summary>
            /// Both lists use XmlElement, so their elements sit side by side under Children and are
            /// told apart only by element name. Interleaved children are split into the two lists,
            /// and each list keeps its own order.
            /// </summary>
            [XmlElement(ElementName = "ControlDeviceChildControl")]
            public List<ControlDeviceChildControl> ControlDeviceChildControl { get; set; }
            [XmlElement(ElementName = "ControlTridonic")]
            public List<ControlTridonic> ControlTridonic { get; set; }
        }

        [XmlRoot(ElementName = "Groups")]
        public class Groups
        {
            [XmlElement(ElementName = "Group")]
            public List<Group> Group { get; set; }
        }

        [XmlRoot(ElementName = "SensorGroups")]
        public class SensorGroups
        {
            /// <summary>
            /// SensorGroups reuses the Group class, so a sensor group has exactly the same Name,
            /// Index and DeviceNames layout as an ordinary group.
            /// </summary>
            [System.Xml.Serialization.XmlElement(ElementName = "Group")]
            public List<Group> Group { get; set; }
        }

        [XmlRoot(ElementName = "Scene")]
        public class Scene
        {
            [XmlElement(ElementName = "DeviceNames")]
            public DeviceNames DeviceNames { get; set; }
            [XmlAttribute(AttributeName = "Name")]
            public string Name { get; set; }
            [XmlAttribute(AttributeName = "Index")]
            public string Index { get; set; }
        }

        [XmlRoot(ElementName = "Scenes")]
        public class Scenes
        {
            [XmlElement(ElementName = "Scene")]
            public List<Scene> Scene { get; set; }
        }

        [XmlRoot(ElementName = "ParameterValue")]
        public class ParameterValue
        {
            /// <summary>
            /// Value is a child element while DefinitionPath is an attribute, so each parameter is
            /// written as an element that carries a path attribute and holds a nested Value.
            /// </summary>
            [XmlElement(ElementName = "Value")]
            public string Value { get; set; }
            [XmlAttribute(AttributeName = "DefinitionPath")]
            public string DefinitionPath { get; set; }
        }

        [XmlRoot(ElementName = "Parameters")]
        public class Parameters
        {
            [XmlElement(ElementName = "ParameterValue")]
            public List<ParameterValue> ParameterValue { get; set; }
        }

        /// <summary>
        /// ControlTridonic appears only inside a Children element, never directly under Devices.
        /// </summary>
        [XmlRoot(ElementName = "ControlTridonic")]
        public class ControlTridonic
        {
            [XmlElement(ElementName = "Parameters")]
            public Parameters Parameters { get; set; }
            /// <summary>
            /// Here DeviceTypes is bound as a string, so only the element's text is taken.
            /// ControlGear, ControlDeviceMultiControl and ControlDeviceChildControl bind the same
            /// element name to the DeviceTypes class, which has SubDeviceType children.
            /// </summary>
            [XmlElement(ElementName = "DeviceTypes")]
            public string DeviceTypes { get; set; }
            [XmlAttribute(AttributeName = "Name")]
            public string Name { get; set; }
            [XmlAttribute(AttributeName = "Identifier")]
            public string Identifier { get; set; }
            [XmlAttribute(AttributeName = "Id")]
            public string Id { get; set; }
            [XmlAttribute(AttributeName = "PlannedAddress")]
            public string PlannedAddress { get; set; }
            [XmlAttribute(AttributeName = "Address")]
            public string Address { get; set; }
            [XmlAttribute(AttributeName = "DeviceType")]
            public string DeviceType { get; set; }
            [XmlAttribute(AttributeName = "SerialNumber")]
            public string SerialNumber { get; set; }
            /// <summary>
            /// SerializedGroups is kept as one raw attribute string; whatever structure it holds is
            /// not split up by these classes.
            /// </summary>
            [XmlAttribute(AttributeName = "SerializedGroups")]
            public string SerializedGroups { get; set; }
        }

        [XmlRoot(ElementName = "TridonicMultiControl")]
        public class TridonicMultiControl
        {
            [XmlElement(ElementName = "Parameters")]
            public Parameters Parameters { get; set; }
            [XmlElement(ElementName = "DeviceTypes")]
            public string DeviceTypes { get; set; }
            [XmlAttribute(AttributeName = "Name")]
            public string Name { get; set; }
            /// <summary>
            /// TridonicMultiControl carries its own Children, so ControlDeviceChildControl and
            /// ControlTridonic entries can hang below it as well.
            /// </summary>
            [XmlElement(ElementName = "Children")]
            public Children Children { get; set; }
            [XmlAttribute(AttributeName = "PlannedAddress")]
            public string PlannedAddress { get; set; }
            [XmlAttribute(AttributeName = "Address")]
            public string Address { get; set; }
            [XmlAttribute(AttributeName = "DeviceType")]
            public string DeviceType { get; set; }
            [XmlAttribute(AttributeName = "SerialNumber")]
            public string SerialNumber { get; set; }
            [XmlAttribute(AttributeName = "SerializedGroups")]
            public string SerializedGroups { get; set; }
            [XmlElement(ElementName = "ActualValueString")]
            public string ActualValueString { get; set; }
        }

        [XmlRoot(ElementName = "SceneValues")]
        public class SceneValues
        {
            /// <summary>
            /// Each &lt;Value&gt; child becomes one list entry in document order. No index is
            /// stored with a value, so its position in the list is all that tells the entries
            /// apart.
            /// </summary>
            [XmlElement(ElementName = "Value")]
            public List<string> Value { get; set; }
        }

        [XmlRoot(ElementName = "ControlGear")]
        public class ControlGear
        {
            [XmlElement(ElementName = "Parameters")]
            public Parameters Parameters { get; set; }
            [XmlElement(ElementName = "DeviceTypes")]
            public DeviceTypes DeviceTypes { get; set; }
            [XmlAttribute(AttributeName = "Name")]
            public string Name { get; set; }
            [XmlAttribute(AttributeName = "Id")]
            public string Id { get; set; }
            [XmlAttribute(AttributeName = "PlannedAddress")]
            public string PlannedAddress { get; set; }
            [XmlAttribute(AttributeName = "Address")]
            public string Address { get; set; }
            [XmlAttribute(AttributeName = "DeviceType")]
            public string DeviceType { get; set; }
            [XmlAttribute(AttributeName = "SerialNumber")]
            public string SerialNumber { get; set; }
            [XmlAttribute(AttributeName = "SerializedGroups")]
            public string SerializedGroups { get; set; }
            [XmlElement(ElementName = "SceneValues")]
            public SceneValues SceneValues { get; set; }
        }

        [XmlRoot(ElementName = "ControlDeviceMultiControl")]
        public class ControlDeviceMultiControl
        {
            [XmlElement(ElementName = "Parameters")]
            public Parameters Parameters { get; set; }
            [XmlElement(ElementName = "DeviceTypes")]
            public DeviceTypes DeviceTypes { get; set; }
            /// <summary>
            /// IsDaliMasterModule is a text element, not a bool, so a value such as "true" arrives
            /// as the string "true".
            /// </summary>
            [XmlElement(ElementName = "IsDaliMasterModule")]
            public string IsDaliMasterModule { get; set; }
            [XmlAttribute(AttributeName = "Name")]
            public string Name { get; set; }
            [XmlAttribute(AttributeName = "Id")]
            public string Id { get; set; }
            [XmlAttribute(AttributeName = "PlannedAddress")]
            public string PlannedAddress { get; set; }
            [XmlAttribute(AttributeName = "Address")]
            public string Address { get; set; }
            [XmlAttribute(AttributeName = "DeviceType")]
            public string DeviceType { get; set; }
            [XmlAttribute(AttributeName = "SerialNumber")]
            public string SerialNumber { get; set; }
            [XmlAttribute(AttributeName = "SerializedGroups")]
            public string SerializedGroups { get; set; }
            [XmlElement(ElementName = "Children")]
            public Children Children { get; set; }
        }

        /// <summary>
        /// ControlDeviceChildControl appears only inside a Children element, never directly under
        /// Devices.
        /// </summary>
        [XmlRoot(ElementName = "ControlDeviceChildControl")]
        public class ControlDeviceChildControl
        {
            [XmlElement(ElementName = "Parameters")]
            public Parameters Parameters { get; set; }
            [XmlElement(ElementName = "DeviceTypes")]
            public DeviceTypes DeviceTypes { get; set; }
            /// <summary>
            /// This property has the same Children type as the parent, which makes the device tree
            /// recursive: a child control can again hold child controls and ControlTridonic
            /// entries.
            /// </summary>
            [XmlElement(ElementName = "Children")]
            public Children Children { get; set; }
            [XmlElement(ElementName = "Resolution")]
            public string Resolution { get; set; }
            [XmlAttribute(AttributeName = "Name")]
            public string Name { get; set; }
            [XmlAttribute(AttributeName = "PlannedAddress")]
            public string PlannedAddress { get; set; }
            [XmlAttribute(AttributeName = "Address")]
            public string Address { get; set; }
            [XmlAttribute(AttributeName = "DeviceType")]
            public string DeviceType { get; set; }
            [XmlAttribute(AttributeName = "SerialNumber")]
            public string SerialNumber { get; set; }
            [XmlAttribute(AttributeName = "SerializedGroups")]
            public string SerializedGroups { get; set; }
        }

        [XmlRoot(ElementName = "DeviceTypes")]
        public class DeviceTypes
        {
            [XmlElement(ElementName = "SubDeviceType")]
            public List<string> SubDeviceType { get; set; }
        }

        [XmlRoot(ElementName = "Devices")]
        public class Devices
        {
            /// <summary>
            /// Each device kind has its own list. After reading, the relative order of ControlGear,
            /// ControlDeviceMultiControl and TridonicMultiControl elements in the file is lost;
            /// only the order within each kind is kept.
            /// </summary>
            [XmlElement(ElementName = "ControlGear")]
            public List<ControlGear> ControlGear { get; set; }
            [XmlElement(ElementName = "ControlDeviceMultiControl")]
            public List<ControlDeviceMultiControl> ControlDeviceMultiControl { get; set; }
            [System.Xml.Serialization.XmlElement(ElementName = "TridonicMultiControl")]
            public List<TridonicMultiControl> TridonicMultiControl { get; set; }
        }

        [XmlRoot(ElementName = "Section")]
        public class Section
        {
            [XmlElement(ElementName = "DeviceNames")]
            public DeviceNames DeviceNames { get; set; }
            [XmlAttribute(AttributeName = "Name")]
            public string Name { get; set; }
            /// <summary>
            /// Section holds a Sections element, which again holds Section elements, so sections
            /// nest to any depth under a Line.
            /// </summary>
            [XmlElement(ElementName = "Sections")]
            public Sections Sections { get; set; }
        }

        [XmlRoot(ElementName = "Sections")]
        public class Sections
        {
            [XmlElement(ElementName = "Section")]
            public List<Section> Section { get; set; }
        }

        [XmlRoot(ElementName = "Line")]
        public class Line
        {
            [XmlElement(ElementName = "Sections")]
            public Sections Sections { get; set; }
            [XmlElement(ElementName = "DeviceNames")]
            public DeviceNames DeviceNames { get; set; }
            [XmlAttribute(AttributeName = "Name")]
            public string Name { get; set; }
        }

        /// <summary>
        /// Every Line element is kept in LineList in file order; Line exposes the first of them.
        /// </summary>
        [XmlRoot(ElementName = "Lines")]
        public class Lines
        {
            [XmlIgnore]
            public Line Line
            {
                get { return LineList != null && LineList.Count > 0 ? LineList[0] : null; }
                // Assigning Line replaces the whole list. A value gives a one-element list and
                // null clears the list, so any further Line elements that were read from the file
                // are dropped.
                set { LineList = value == null ? null : new List<Line> { value }; }
            }
            /// <summary>
            /// This list is the only member the serializer handles here, so it alone decides what
            /// is written. Null and an empty list both produce no Line element.
            /// </summary>
            [XmlElement(ElementName = "Line")]
            public List<Line> LineList { get; set; }
        }

        [XmlRoot(ElementName = "Project")]
        public class Project
        {
            [XmlElement(ElementName = "Groups")]
            public Groups Groups { get; set; }
            [XmlElement(ElementName = "SensorGroups")]
            public SensorGroups SensorGroups { get; set; }
            [XmlElement(ElementName = "Scenes")]
            public Scenes Scenes { get; set; }
            [XmlElement(ElementName = "Devices")]
            public Devices Devices { get; set; }
            [XmlElement(ElementName = "Lines")]
            public Lines Lines { get; set; }
            /// <summary>
            /// These two attributes sit in the namespace-declaration namespace, so they correspond
            /// to xmlns:xsi and xmlns:xsd on the Project element rather than to ordinary data
            /// attributes.
            /// </summary>
            [XmlAttribute(AttributeName = "xsi", Namespace = "http://www.w3.org/2000/xmlns/")]
            public string Xsi { get; set; }
            [XmlAttribute(AttributeName = "xsd", Namespace = "http://www.w3.org/2000/xmlns/")]
            public string Xsd { get; set; }
            [XmlAttribute(AttributeName = "Name")]
            public string Name { get; set; }
            /// <summary>
            /// LastId is kept as attribute text like the others; nothing in these classes keeps it
            /// in step with the Id attributes of the devices.
            /// </summary>
            [XmlAttribute(AttributeName = "LastId")]
            public string LastId { get; set; }
        }
    }
}
