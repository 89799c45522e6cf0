/*
 * Bridges a lazily built DirectGateway and group telegrams in both directions. GetAllowedList
 * turns each program name that parses as a group address into a "pass" entry. CheckForChanges
 * converts each pending out command into a write telegram, or into a read telegram for REQUEST,
 * according to its type string. ProcessTelegram decodes incoming group telegrams by payload length
 * and pushes the value into the gateway, keyed by the address in its filename-compatible form.
 * Failures are handled one record at a time: they are logged when a logger exists, and the record
 * is skipped without throwing.
 */
using System;
using System.Collections.Generic;
using EibDevice.Address;
using EibDevice.Helper;
using HouseBaseData.Log;
using ScriptRunner.DirectGateway;

namespace EibDevice
{
    public class EibDirectGateway
    {
        /// <summary>
        /// Stays null until the DirectGateway property is first read, then holds that one instance
        /// for the life of this object.
        /// </summary>
        private DirectGateway _directGateway = null;

        /// <summary>
        /// Handed to the DirectGateway constructor, which builds the gateway over this interface.
        /// </summary>
        private EibInterface _hbInterface;
        /// <summary>
        /// May be null; every log call below checks for this, so without a logger all caught
        /// failures pass silently.
        /// </summary>
        private ILog _logger;

        /// <param name="houseBaseInterface">HouseBase Interface in der der/die Aktor/Sensor enthalten ist</param>
        /// <param name="logger">Logger</param>
        public EibDirectGateway(EibInterface houseBaseInterface, ILog logger = null)
        {
            _hbInterface = houseBaseInterface;
            _logger = logger;
        }

        /// <summary>
        /// Gibt Zugriff auf Alle Bausteine/Variablen der HouseBase (Direkt/keine gefilterten Liste wie in HBController)
        /// </summary>
        public DirectGateway DirectGateway
        {
            get
            {
                // The gateway is created on first access and then reused, so all methods here work
                // on the same instance.
                if (_directGateway == null)
                {
                    _directGateway = new DirectGateway(_hbInterface);
                }
                return _directGateway;
            }
        }

        

        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> allowedList = new List<AllowedListEntry>();

            if (DirectGateway != null)
                foreach (string adrAsString in DirectGateway.GetPrgNames())
                {
                    try
                    {
                        // If parsing the name or building the entry throws, only this name is
                        // logged and skipped, and the loop goes on with the rest.
                        EibGroupAddress adr = new EibGroupAddress(adrAsString);
                        // Id is the integer form of the group address, and Mode is the enum member
                        // name "pass" as text.
                        AllowedListEntry entry = new AllowedListEntry() { Id = adr.ToInt(), Mode = AllowedListEntry.ModeEnum.pass.ToString() };
                        allowedList.Add(entry);
                    }
                    catch (Exception e)
                    {
                        if (_logger != null)
                            _logger.LogAction($"Exception in DirectGateway.GetPrgNames[{adrAsString}] : {e.Message}");
                    }
                }
            return allowedList;
        }

        

        public List<EibData> CheckForChanges()
        {
            List<EibData> eibTelegramList = new List<EibData>();
            if (DirectGateway == null) return eibTelegramList;

            foreach (var rec in DirectGateway.GetAllOutCommands())
            {
                // Stays null for any type string not matched below, so such records are dropped
                // without a log entry.
                EibData eibTelegram = null;
                bool isRequest = false;
                try
                {
                    // Matching ignores case and surrounding spaces, so " bit " selects the BIT
                    // case.
                    switch (rec.Type.ToUpper().Trim())
                    {
                        case "BIT":
                            // Any positive NumValue encodes as true; zero or a negative value
                            // encodes as false.
                            eibTelegram = new DPT.Dpt1_1Bit().ToRawData(rec.NumValue > 0);
                            break;
                        case "BIT4":
                            eibTelegram = new DPT.Dpt3_4Bit().ToRawData((byte)rec.NumValue);
                            break;
                        case "FLO2":
                            eibTelegram = new DPT.Dpt9_2ByteFloat().ToRawData((float)rec.RealValue);
                            break;
                        case "FLO4":
                            eibTelegram = new DPT.Dpt14_4ByteFloat().ToRawData((float)rec.RealValue);
                            break;
                        // STD is encoded exactly like BYTE1, as a 1-byte unsigned value.
                        case "STD":
                        case "BYTE1":
                            eibTelegram = new DPT.Dpt5_1ByteUnsigned().ToRawData((byte)rec.NumValue);
                            break;
                        case "BYTE2":
                            eibTelegram = new DPT.Dpt7_2ByteUnsigned().ToRawData((UInt32)rec.NumValue);
                            break;
                        case "BYTE3":
                            eibTelegram = new DPT.Dpt10_3ByteUnsigned().ToRawData((UInt32)rec.NumValue);
                            break;
                        case "BYTE4":
                            eibTelegram = new DPT.Dpt12_4ByteUnsigned().ToRawData((UInt32)rec.NumValue);
                            break;
                        case "INT":
                            eibTelegram = new DPT.Dpt8_2ByteSigned().ToRawData((Int16)rec.NumValue);
                            break;
                        case "LONG":
                            eibTelegram = new DPT.Dpt13_4ByteSigned().ToRawData((Int32)rec.NumValue);
                            break;
                        case "STR":
                            eibTelegram = new DPT.Dpt16_14ByteString().ToRawData(rec.StrValue);
                            break;
                        case "REQUEST":
                            // An empty EibData with no payload; it is marked as a GroupValueRead
                            // below, asking the bus for the value instead of sending one.
                            eibTelegram = new EibData();
                            isRequest = true;
                            break;

                        default:
                            break;
                    }
                    if (eibTelegram != null)
                    {
                        // NodeName must parse as a group address; if it fails, the exception is
                        // caught below and only this record is lost.
                        eibTelegram.EibAddressTo = new EibGroupAddress(rec.NodeName);
                        eibTelegram.DataType = isRequest ? EibData.eDataType.GroupValueRead : EibData.eDataType.GroupValueWrite;
                        eibTelegramList.Add(eibTelegram);
                    }
                }
                catch (DPT.EibDptException e1)
                {
                    // The catch order runs from specific to general, and each failed record is
                    // logged while the loop continues with the next out command.
                    if (_logger != null)
                        _logger.LogAction("EibDptException in DirectGatewayChanges(): " + e1.Message);
                }
                catch (EibGroupAddressException e2)
                {
                    if (_logger != null)
                        _logger.LogAction("EibGroupAddressException in DirectGatewayChanges(): " + e2.Message);
                }
                catch (Exception e3)
                {
                    if (_logger != null)
                        _logger.LogAction("Exception in DirectGatewayChanges(): " + e3.Message);
                }
            }
            return eibTelegramList;
        }

        
        /// <summary>
        /// Prüft die Telegrammadresse ob es dafür einen Sensor gibt.
        /// </summary>
        /// <param name="eibData">EibTelegramm mit den Daten, die der Sensor schicken würde.</param>
        public bool ProcessTelegram(EibData eibData)
        {
            bool ret = false;
            // Only telegrams sent to a group address are handled; any other destination type
            // returns false right away.
            var knxAddress = eibData.EibAddressTo as EibGroupAddress;
            if (knxAddress == null) return false;

            try
            {
                if (DirectGateway != null)
                {
                    // A binary telegram forwards its first data byte as both the number and its
                    // decimal text; an empty payload throws and is logged by the general catch.
                    if (eibData.IsBinary)
                    {
                        DirectGateway.InNumValue(knxAddress.ToStringAsCompatibleFilename(), eibData.DataBytes[0], eibData.DataBytes[0].ToString());
                    }
                    else if (eibData.DataBytes.Length == 14)
                    {
                        // Exactly 14 bytes are treated as a 14-byte string and stored with numeric
                        // value 0.
                        DirectGateway.InStringValue(knxAddress.ToStringAsCompatibleFilename(), 0, (string)new DPT.Dpt16_14ByteString().FromRawData(eibData));
                    }
                    else
                    {
                        int val = 0;
                        // Length chooses the decoder: 1 byte unsigned, 2 signed, 3 unsigned, 4
                        // signed. Any other length, such as 9 to 13 bytes, leaves val at 0 but
                        // still forwards the raw bytes.
                        switch (eibData.DataBytes.Length)
                        {
                            case 1:
                                val = Convert.ToInt32(new DPT.Dpt5_1ByteUnsigned().FromRawData(eibData));
                                break;
                            case 2:
                                val = Convert.ToInt32(new DPT.Dpt8_2ByteSigned().FromRawData(eibData));
                                break;
                            case 3:
                                val = Convert.ToInt32(new DPT.Dpt10_3ByteUnsigned().FromRawData(eibData));
                                break;
                            case 4:
                                val = (int)new DPT.Dpt13_4ByteSigned().FromRawData(eibData);
                                break;
                        }
                        // The first nine raw bytes are passed as decimal strings, with null for
                        // missing ones. For example, the payload 0x01 0x2C gives "1", "44" and
                        // seven nulls. Bytes past the ninth are not passed.
                        var dataLen = eibData.DataBytes.Length;
                        DirectGateway.InNumValue(knxAddress.ToStringAsCompatibleFilename(), val, val.ToString(),
                            dataLen >= 1 ? eibData.DataBytes[0].ToString() : null,
                            dataLen >= 2 ? eibData.DataBytes[1].ToString() : null,
                            dataLen >= 3 ? eibData.DataBytes[2].ToString() : null,
                            dataLen >= 4 ? eibData.DataBytes[3].ToString() : null,
                            dataLen >= 5 ? eibData.DataBytes[4].ToString() : null,
                            dataLen >= 6 ? eibData.DataBytes[5].ToString() : null,
                            dataLen >= 7 ? eibData.DataBytes[6].ToString() : null,
                            dataLen >= 8 ? eibData.DataBytes[7].ToString() : null,
                            dataLen >= 9 ? eibData.DataBytes[8].ToString() : null
                        );
                    }
                }
            }
            catch (DPT.EibDptException e1)
            {
                // Errors are logged only and never propagate to the caller.
                if (_logger != null)
                    _logger.LogAction("EibDptException in ProcessTelegram(): " + e1.Message);
            }
            catch (EibGroupAddressException e2)
            {
                if (_logger != null)
                    _logger.LogAction("EibGroupAddressException in ProcessTelegram(): " + e2.Message);
            }
            catch (Exception e3)
            {
                if (_logger != null)
                    _logger.LogAction("Exception in ProcessTelegram(): " + e3.Message);
            }
            return ret;
        }
    }
}
