/*
 * Turns raw TCP telegram bytes into a typed telegram object. CreateTcpData first wraps the bytes
 * in a plain OblerioTcpData only to read its TelegramType. It then builds the matching subclass
 * from the same byte array, so for known types the header is read twice. For any type not in the
 * switch, that first wrapper is itself returned.
 */
using GarsaVex.DataStructure.Tcp;

namespace GarsaVex.DataStructure
{
    public class OblerioDataFactory
    {
        public static OblerioTcpData CreateTcpData(byte[] bytes)
        {
            // Used only for its TelegramType; every subclass below receives the original byte
            // array and does its own parsing.
            var t = new OblerioTcpData(bytes);
            switch (t.TelegramType)
            {
                case ETypTelegram.Command:
                    return new OblerioCommand(bytes);
                case ETypTelegram.DebugCommand:
                    return new OblerioDebugCommand(bytes);
                case ETypTelegram.DebugMessage:
                    return new OblerioDebugMessage(bytes);
                case ETypTelegram.AktorenEventFromOblerio:
                    return new OblerioActorEvent(bytes);
                case ETypTelegram.DiEventFromOblerio:
                    return new OblerioDiEventFromOblerio(bytes);
                case ETypTelegram.DiStateFromToOblerio:
                    return new OblerioDiStateFromOblerio(bytes);
                case ETypTelegram.DoEventFromOblerio:
                    return new OblerioDoEventFromOblerio(bytes);
                case ETypTelegram.ConfigFromOblerio:
                    return new OblerioConfig(bytes);
                case ETypTelegram.Config32FromOblerio:
                    return new OblerioConfig32Bytes(bytes);
                case ETypTelegram.AiEventFromOblerio:
                    return new OblerioAiEventFromOblerio(bytes);

                // Unlisted types, including OblerioGatewaysAssignment, come back as the generic
                // OblerioTcpData.
                default:
                    return t;
            }
        }
    }
}
