using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using HouseBaseData.Actors;
using InterfacesAndClasses;
using Interface_ConradRelay.Connection;

[assembly: InternalsVisibleTo("Interface_ConradRelay.Tests")]

namespace Interface_ConradRelay
{
    /// <summary>
    /// The panel of one Conrad relay interface folder. It opens the serial port the interface names
    /// (ComPort of &lt;root&gt;/Interface/&lt;name&gt;), switches each relay whose Interface is this
    /// one while its ProcValue differs from its ActValue, and stores the port state each card
    /// answers with as the ActValue of that card's relays. A relay's Address is its channel: 1 to 8
    /// are the relays of the first card, 9 to 16 those of the second, and so on.
    /// </summary>
    public partial class ConradRelay_MainPanel : UserControl
    {
        #region Variables
        /// <summary>
        /// Information about the caller of an problem.
        /// </summary>
        static private ErrorPointer _ErrorReporter = new ErrorPointer("Interface_ConradRelay", "ConradRelay_MainPanel");

        /// <summary>
        /// The baud rate of the cards.
        /// </summary>
        private const int BaudRate = 19200;

        /// <summary>
        /// The log keeps this many lines, newest first.
        /// </summary>
        private const int MaxLogLines = 1000;

        /// <summary>
        /// Commands of the cards; a card answers the command c with the command 255 - c.
        /// </summary>
        internal const byte CommandSetup = 1;
        internal const byte CommandSetSingle = 6;
        internal const byte CommandDelSingle = 7;

        /// <summary>
        /// The relays of this interface, in the order of the relay list.
        /// </summary>
        private readonly List<HBRelais> _Relais = new List<HBRelais>();

        /// <summary>
        /// Bytes of the frame being received.
        /// </summary>
        private readonly List<byte> _ReceiveBuffer = new List<byte>();

        private SerialConnection _Connection;
        #endregion Variables

        #region Constructor
        public ConradRelay_MainPanel()
        {
            InitializeComponent();
        }
        #endregion Constructor

        #region Methods
        ///<summary>
        ///Lists the relays of the interface, then opens its port, sets the cards up and starts
        ///switching. A port that cannot be opened is reported; the online LED stays off and nothing
        ///is sent.
        ///</summary>
        ///<param name="interfaceType">The folder's DEVICE value; there is one kind of card.</param>
        public void Start(string houseBasePath, string interfaceName, string interfaceType)
        {
            _ErrorReporter.Start();
            try
            {
                string relaisFolder = Path.Combine(Path.Combine(houseBasePath, "Actors"), "Relais");
                if (Directory.Exists(relaisFolder))
                {
                    foreach (string folder in Directory.GetDirectories(relaisFolder))
                    {
                        HBRelais relais = new HBRelais(folder);
                        if (string.Equals(relais.Interface.Trim(), interfaceName.Trim(), StringComparison.OrdinalIgnoreCase))
                        {
                            _Relais.Add(relais);
                            listViewRelais.Items.Add(new ListViewItem(new string[] { relais.EntryName, relais.Address, StateText(relais) }));
                        }
                    }
                }
                HouseBaseAccess settings = new HouseBaseAccess(Path.Combine(Path.Combine(houseBasePath, "Interface"), interfaceName));
                _Connection = new SerialConnection(settings.ReadText("ComPort", "COM1").Trim(), BaudRate);
                labelPort.Text = _Connection.ShortDisplayText;
                _Connection.ConnectionStateChanged += Connection_ConnectionStateChanged;
                _Connection.DataReceived += Connection_DataReceived;
                _Connection.OpenConnection();
                _Connection.SendData(new ConradRelayCardBaseStructure { Command = CommandSetup, Address = 1 }.ToByteArray());
                timerSend.Start();
            }
            catch (Exception ex)
            {
                _ErrorReporter.RaiseError("Start", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
            }
        }

        ///<summary>
        ///Ticks the log box, so received frames are listed. The manager calls this before Start.
        ///</summary>
        public void setLogChkBox()
        {
            checkBoxLog.Checked = true;
        }

        /// <summary>
        /// One SET SINGLE or DEL SINGLE for each relay whose ProcValue differs from its ActValue;
        /// it is sent again each tick until the card's answer brings ActValue to ProcValue. Relays
        /// without a valid channel are left out.
        /// </summary>
        internal List<ConradRelayCardBaseStructure> PendingCommands()
        {
            List<ConradRelayCardBaseStructure> commands = new List<ConradRelayCardBaseStructure>();
            foreach (HBRelais relais in _Relais)
            {
                byte card;
                int bit;
                bool on = relais.ProcValue;
                if (on != relais.ActValue && ParseChannel(relais.Address, out card, out bit))
                {
                    commands.Add(new ConradRelayCardBaseStructure { Command = on ? CommandSetSingle : CommandDelSingle, Address = card, Data = (byte)(1 << bit) });
                }
            }
            return commands;
        }

        /// <summary>
        /// The card (1 to 255) and its bit (0 to 7) of a relay channel: "1" to "8" are the first
        /// card, "9" the second card's bit 0. False for anything that is no channel.
        /// </summary>
        internal static bool ParseChannel(string address, out byte card, out int bit)
        {
            int channel;
            card = 0;
            bit = 0;
            if (!int.TryParse(address.Trim(), out channel) || channel < 1 || channel > 255 * 8)
                return false;
            card = (byte)((channel - 1) / 8 + 1);
            bit = (channel - 1) % 8;
            return true;
        }

        /// <summary>
        /// Collects the bytes into 4-byte frames. A frame whose fourth byte is not the XOR of the
        /// other three is out of step, so its first byte is dropped. The answer to SET SINGLE or
        /// DEL SINGLE carries the card's port state: each bit is the ActValue of the card's relay.
        /// </summary>
        internal void Receive(byte[] bytes)
        {
            try
            {
                foreach (byte b in bytes)
                {
                    _ReceiveBuffer.Add(b);
                    if (_ReceiveBuffer.Count < ConradRelayCardBaseStructure.DATA_LENGTH)
                        continue;
                    ConradRelayCardBaseStructure frame = new ConradRelayCardBaseStructure(_ReceiveBuffer.ToArray());
                    if (_ReceiveBuffer[3] != frame.CalculateChecksum())
                    {
                        _ReceiveBuffer.RemoveAt(0);
                        continue;
                    }
                    _ReceiveBuffer.Clear();
                    HandleFrame(frame);
                }
            }
            catch (Exception ex)
            {
                _ErrorReporter.RaiseError("Receive", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
            }
        }

        private void HandleFrame(ConradRelayCardBaseStructure frame)
        {
            if (checkBoxLog.Checked)
            {
                listBoxLog.Items.Insert(0, DateTime.Now.ToString("HH:mm:ss") + "  " + frame.ToString());
                if (listBoxLog.Items.Count > MaxLogLines)
                {
                    listBoxLog.Items.RemoveAt(MaxLogLines);
                }
            }
            if (frame.Command != 255 - CommandSetSingle && frame.Command != 255 - CommandDelSingle)
                return;
            for (int i = 0; i < _Relais.Count; i++)
            {
                byte card;
                int bit;
                if (ParseChannel(_Relais[i].Address, out card, out bit) && card == frame.Address)
                {
                    _Relais[i].ActValue = ConradRelayCardBaseStructure.GetBit(frame.Data, bit);
                    listViewRelais.Items[i].SubItems[2].Text = StateText(_Relais[i]);
                }
            }
        }

        private static string StateText(HBRelais relais)
        {
            return relais.ActValue ? "On" : "Off";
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

        private void timerSend_Tick(object sender, EventArgs e)
        {
            try
            {
                foreach (ConradRelayCardBaseStructure command in PendingCommands())
                {
                    _Connection.SendData(command.ToByteArray());
                }
            }
            catch (Exception ex)
            {
                _ErrorReporter.RaiseError("timerSend_Tick", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
            }
        }
        #endregion Methods
    }
}
