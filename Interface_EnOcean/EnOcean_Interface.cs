using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using InterfacesAndClasses;
using InterfacesAndClasses2.ModuleFilter;
using Interface_ConradRelay.Connection;
using Interface_EnOcean.Connection;
using Interface_EnOcean.DataStructure;
using Interface_EnOcean.DataStructure.PTM;
using Interface_EnOcean.DataStructure.Ralvito;
using Interface_EnOcean.DataStructure.STM1Byte;
using Interface_EnOcean.DataStructure.STM4Byte;
using Interface_EnOcean.DataStructure.VLD;

[assembly: InternalsVisibleTo("Interface_EnOcean.Tests")]

namespace Interface_EnOcean
{
    /// <summary>
    /// The transceiver of one EnOcean interface folder: it opens the serial port the folder names,
    /// reads ESP2 or ESP3 packets from it (as the folder's DEVICE type says), logs them while the
    /// log box is ticked, and hands each radio telegram to the modules beside it on the panel whose
    /// EnOceanId is the sender's.
    /// </summary>
    public partial class EnOcean_Interface : UserControl
    {
        #region Variables
        /// <summary>
        /// Information about the caller of an problem.
        /// </summary>
        static private ErrorPointer _ErrorReporter = new ErrorPointer("Interface_EnOcean", "EnOcean_Interface");

        /// <summary>
        /// The log keeps this many lines, newest first.
        /// </summary>
        private const int MaxLogLines = 1000;

        /// <summary>
        /// Module descriptions by EnOcean id, filled by the main panel's AddModule.
        /// </summary>
        private readonly Dictionary<string, string> _AddressList = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

        /// <summary>
        /// Bytes of the packet being received.
        /// </summary>
        private readonly List<byte> _ReceiveBuffer = new List<byte>();

        private EnOceanFactory _Factory;

        private IConnection _Connection;
        #endregion Variables

        #region Constructor
        public EnOcean_Interface()
        {
            InitializeComponent();
        }
        #endregion Constructor

        #region Methods
        /// <summary>
        /// Module descriptions by EnOcean id, e.g. "0181A2B3" gives "0181A2B3 (Lamp: Switch)".
        /// </summary>
        public IDictionary<string, string> AddressList
        {
            get
            {
                return _AddressList;
            }
        }

        ///<summary>
        ///Opens the serial port named by the folder's ComPort property (ESP2 at 9600 baud, ESP3 at
        ///57600). A port that cannot be opened is reported, and the online LED stays off.
        ///</summary>
        public void Start(string houseBasePath, string interfaceType, EnOcean_MainPanel mainPanel, ModuleFilter moduleFilter)
        {
            _ErrorReporter.Start();
            checkBoxLog.Checked = mainPanel.LogTelegrams;
            try
            {
                _Factory = new EnOceanFactory(interfaceType);
                HouseBaseAccess hba = new HouseBaseAccess(houseBasePath);
                _Connection = new SerialConnection(hba.ReadText("ComPort", "COM1").Trim(), _Factory.IsEsp2 ? 9600 : 57600);
                labelPort.Text = _Connection.ShortDisplayText;
                _Connection.ConnectionStateChanged += Connection_ConnectionStateChanged;
                _Connection.DataReceived += Connection_DataReceived;
                _Connection.OpenConnection();
            }
            catch (Exception ex)
            {
                _ErrorReporter.RaiseError("Start", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
            }
        }

        private void Connection_ConnectionStateChanged(object sender, ConnectionStateEventArgs e)
        {
            ledOnline.LEDValue = e.HasConnection;
            labelPort.Text = e.DisplayText;
        }

        /// <summary>
        /// The port raises this on its own thread; the bytes are handled on the panel's.
        /// </summary>
        private void Connection_DataReceived(object sender, DataReceivedEventArgs e)
        {
            BeginInvoke(new Action<byte[]>(Receive), e.Bytes);
        }

        /// <summary>
        /// Collects bytes into packets. A byte that does not fit the packet's start (sync bytes,
        /// ESP3 header checksum) drops what was collected; a whole packet is decoded and handed on.
        /// </summary>
        internal void Receive(byte[] bytes)
        {
            foreach (byte b in bytes)
            {
                _ReceiveBuffer.Add(b);
                if (!_Factory.CheckStructure(_ReceiveBuffer) || !HeaderFits())
                {
                    _ReceiveBuffer.Clear();
                    continue;
                }
                if (_ReceiveBuffer.Count == PacketLength())
                {
                    byte[] packet = _ReceiveBuffer.ToArray();
                    _ReceiveBuffer.Clear();
                    HandlePacket(packet);
                }
            }
        }

        /// <summary>
        /// False once a whole ESP3 header is there and its checksum does not match.
        /// </summary>
        private bool HeaderFits()
        {
            return _Factory.IsEsp2 || _ReceiveBuffer.Count != EnOceanPacketEsp3.HEADER_LENGTH
                || EnOceanPacketEsp3.CalculateCrc8(_ReceiveBuffer.ToArray(), 1, 4) == _ReceiveBuffer[5];
        }

        /// <summary>
        /// Length of the whole packet: 14 bytes for ESP2; for ESP3 the header, data, optional data
        /// and checksum, known once the header is there.
        /// </summary>
        private int PacketLength()
        {
            if (_Factory.IsEsp2)
            {
                return EnOceanPacketEsp2.DATA_LENGTH;
            }
            if (_ReceiveBuffer.Count < EnOceanPacketEsp3.HEADER_LENGTH)
            {
                return int.MaxValue;
            }
            return EnOceanPacketEsp3.HEADER_LENGTH + ((_ReceiveBuffer[1] << 8) | _ReceiveBuffer[2]) + _ReceiveBuffer[3] + 1;
        }

        private void HandlePacket(byte[] bytes)
        {
            try
            {
                EnOceanPacketEsp3 telegram = _Factory.CreateStructure(bytes);
                if (checkBoxLog.Checked)
                {
                    Log(telegram);
                }
                if (telegram.NeedsToBeConfirmed())
                {
                    _Connection.SendData(RalvitoCommandTelegram.CreateAck(telegram.IdBytes).ToByteArray(_Factory.IsEsp2));
                }
                EnOceanRadioTelegram radioTelegram = telegram as EnOceanRadioTelegram;
                if (radioTelegram != null && Parent != null)
                {
                    foreach (Control control in Parent.Controls)
                    {
                        HandOver(radioTelegram, control);
                    }
                }
            }
            catch (Exception ex)
            {
                _ErrorReporter.RaiseError("HandlePacket", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
            }
        }

        private void Log(EnOceanPacketEsp3 telegram)
        {
            string line = DateTime.Now.ToString("HH:mm:ss") + "  " + telegram.ToAnalyzerString(_Factory.IsEsp2);
            string module;
            EnOceanRadioTelegram radioTelegram = telegram as EnOceanRadioTelegram;
            if (radioTelegram != null && _AddressList.TryGetValue(radioTelegram.GetSensorAddress(), out module))
            {
                line += "  " + module;
            }
            listBoxLog.Items.Insert(0, line);
            if (listBoxLog.Items.Count > MaxLogLines)
            {
                listBoxLog.Items.RemoveAt(MaxLogLines);
            }
        }

        /// <summary>
        /// Calls the module's receive delegate for its telegram kind when the module's EnOceanId
        /// is the sender's address.
        /// </summary>
        private static void HandOver(EnOceanRadioTelegram telegram, Control control)
        {
            if (telegram is EnOceanPTMSensor && control is IEnOceanPTMReceiver)
            {
                IEnOceanPTMReceiver receiver = (IEnOceanPTMReceiver)control;
                if (receiver.PTMReceiveDelegate != null && IsSender(telegram, receiver.Hba))
                    receiver.PTMReceiveDelegate((EnOceanPTMSensor)telegram);
            }
            else if (telegram is EnOceanSTM1ByteSensor && control is IEnOceanSTM1ByteReceiver)
            {
                IEnOceanSTM1ByteReceiver receiver = (IEnOceanSTM1ByteReceiver)control;
                if (receiver.STM1ByteReceiveDelegate != null && IsSender(telegram, receiver.Hba))
                    receiver.STM1ByteReceiveDelegate((EnOceanSTM1ByteSensor)telegram);
            }
            else if (telegram is EnOceanSTM4ByteSensor && control is IEnOceanSTM4ByteReceiver)
            {
                IEnOceanSTM4ByteReceiver receiver = (IEnOceanSTM4ByteReceiver)control;
                if (receiver.STM4ByteReceiveDelegate != null && IsSender(telegram, receiver.Hba))
                    receiver.STM4ByteReceiveDelegate((EnOceanSTM4ByteSensor)telegram);
            }
            else if (telegram is EnOceanVLDTelegram && control is IEnOceanVLDReceiver)
            {
                IEnOceanVLDReceiver receiver = (IEnOceanVLDReceiver)control;
                if (receiver.VLDReceiveDelegate != null && IsSender(telegram, receiver.Hba))
                    receiver.VLDReceiveDelegate((EnOceanVLDTelegram)telegram);
            }
        }

        private static bool IsSender(EnOceanRadioTelegram telegram, HouseBaseAccess hba)
        {
            return hba != null && string.Equals(hba.ReadText("EnOceanId", string.Empty).Trim(), telegram.GetSensorAddress(), StringComparison.OrdinalIgnoreCase);
        }
        #endregion Methods
    }
}
