using System.Windows.Forms;
using HouseBaseData;
using InterfacesAndClasses;

namespace Interface_Generic
{
    /// <summary>
    /// Names shared by the generic modules.
    /// </summary>
    public static class Inter_Interface
    {
        /// <summary>
        /// The class name the meteo modules report their errors under.
        /// </summary>
        public const string MainClassName = "Generic_Meteo";
    }

    /// <summary>
    /// Base of a device panel's meteo module (template pattern): the module gives its error pointer
    /// and its sensor node; each value received is shown and stored as the node's ActValue, where
    /// HouseBaseData's HBMeteo reads it.
    /// </summary>
    public abstract class Generic_Meteo : UserControl
    {
        /// <summary>
        /// The module's error pointer, made by InitErrorPointer when Start runs.
        /// </summary>
        protected ErrorPointer _errApp;

        private readonly Label _valueLabel;

        protected Generic_Meteo()
        {
            _valueLabel = new Label();
            _valueLabel.Dock = DockStyle.Fill;
            Controls.Add(_valueLabel);
        }

        /// <summary>
        /// The sensor node; the module sets it before Start.
        /// </summary>
        public HouseBaseNode Hba { get; set; }

        /// <summary>
        /// The sensor's address; empty until the module sets it.
        /// </summary>
        public string Address { get; set; }

        /// <summary>
        /// The node property that holds the sensor's address.
        /// </summary>
        protected string AddressName
        {
            get { return "Address"; }
        }

        protected abstract ErrorPointer InitErrorPointer();

        /// <summary>
        /// Makes and starts the error pointer and shows the node's last value.
        /// </summary>
        public void Start()
        {
            _errApp = InitErrorPointer();
            _errApp.Start();
            _valueLabel.Text = Hba.EntryName + ": " + Hba.ReadText("ActValue", string.Empty);
        }

        /// <summary>
        /// Stores and shows a value received from the sensor.
        /// </summary>
        public void DataReceived(float value)
        {
            Hba.WriteText("ActValue", value.ToString());
            _valueLabel.Text = Hba.EntryName + ": " + value.ToString();
        }
    }
}
