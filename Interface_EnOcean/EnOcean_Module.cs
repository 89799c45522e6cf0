using System.Windows.Forms;
using InterfacesAndClasses;
using Interface_EnOcean.DataStructure;
using Interface_EnOcean.DataStructure.PTM;
using Interface_EnOcean.DataStructure.STM1Byte;
using Interface_EnOcean.DataStructure.STM4Byte;

namespace Interface_EnOcean
{
    /// <summary>
    /// The control of one module folder of an EnOcean interface (a sub-folder of the interface's
    /// folder, with its sender's EnOceanId and its MODULE_TYPE). The interface hands it the radio
    /// telegrams of its EnOceanId; each one's data bytes (hex) become the module's ActValue.
    /// </summary>
    public class EnOcean_Module : UserControl, IEnOceanUserControl, IEnOceanPTMReceiver, IEnOceanSTM1ByteReceiver, IEnOceanSTM4ByteReceiver, IEnOceanVLDReceiver
    {
        private readonly Label _Label = new Label();

        public EnOcean_Module(string directory)
        {
            Hba = new HouseBaseAccess(directory);
            Name = Hba.EntryName;
            Dock = DockStyle.Top;
            Height = 20;
            _Label.Dock = DockStyle.Fill;
            Controls.Add(_Label);
            PTMReceiveDelegate = Receive;
            STM1ByteReceiveDelegate = Receive;
            STM4ByteReceiveDelegate = Receive;
            VLDReceiveDelegate = Receive;
        }

        public HouseBaseAccess Hba { get; set; }

        public EnOceanPTMReceiveDelegate PTMReceiveDelegate { get; set; }

        public EnOceanSTM1ByteReceiveDelegate STM1ByteReceiveDelegate { get; set; }

        public EnOceanSTM4ByteReceiveDelegate STM4ByteReceiveDelegate { get; set; }

        public EnOceanVLDReceiveDelegate VLDReceiveDelegate { get; set; }

        /// <summary>
        /// Shows the module's name, type and EnOceanId.
        /// </summary>
        public void Start()
        {
            Text = Hba.EntryName + " (" + Hba.ReadText("MODULE_TYPE", string.Empty) + ", " + Hba.ReadText("EnOceanId", string.Empty) + ")";
            _Label.Text = Text;
        }

        private void Receive(EnOceanRadioTelegram telegram)
        {
            Hba.WriteText("ActValue", telegram.DataBytesAsString);
            _Label.Text = Text + ": " + telegram.ToString();
        }
    }
}
