namespace AxMiriTra
{
    // Event classes and handler types of the hold, transfer, extended registration and session-lost
    // events, which the wrapper (191) raises; same shape as the other event classes here.

    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEvent e);

    public class _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEvent
    {
        public int lineNo;
        public int statusCode;
        public string reasonPhrase;

        public _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEvent(int lineNo, int statusCode, string reasonPhrase)
        {
            this.lineNo = lineNo;
            this.statusCode = statusCode;
            this.reasonPhrase = reasonPhrase;
        }
    }

    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEvent e);

    public class _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEvent
    {
        public int statusCode;
        public string reasonPhrase;

        public _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEvent(int statusCode, string reasonPhrase)
        {
            this.statusCode = statusCode;
            this.reasonPhrase = reasonPhrase;
        }
    }

    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEvent e);

    public class _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEvent
    {
        public int statusCode;
        public string reasonPhrase;

        public _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEvent(int statusCode, string reasonPhrase)
        {
            this.statusCode = statusCode;
            this.reasonPhrase = reasonPhrase;
        }
    }

    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEvent e);

    public class _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }

    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEvent e);

    public class _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }

    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEvent e);

    public class _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }

    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEvent e);

    public class _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }

    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEvent e);

    public class _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }

    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEvent e);

    public class _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }

    public delegate void _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEventHandler(object sender, _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEvent e);

    public class _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }
}
