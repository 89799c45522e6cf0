namespace PlcHandlerNet
{
    /// <summary>
    /// Native PLC handler instance; only ever held by pointer.
    /// </summary>
    public struct MyPlcHandler
    {
    }

    /// <summary>
    /// Native state callback; only ever held by pointer.
    /// </summary>
    public struct PlcCallback
    {
    }

    /// <summary>
    /// Native additional information passed to a callback; only ever held by pointer.
    /// </summary>
    public struct CallbackAddInfoTag
    {
    }

    public enum Error
    {
        Ok = 0,
        PlcNotConnected,
        PlcFailed
    }

    public enum LoginState
    {
        LoggedIn,
        NoLoginRequired,
        WrongUsername,
        WrongPassword,
        Error
    }
}
