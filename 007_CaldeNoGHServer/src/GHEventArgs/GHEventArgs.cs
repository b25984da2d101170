using System;

namespace CaldeNo.GHServer.GHEventArgs
{
    /// <summary>
    /// Arguments of the ClientConnected, ClientDisconnected and ClientRejected events
    /// </summary>
    public class ClientConnectionEventArgs : EventArgs
    {
    }

    /// <summary>
    /// Arguments of the Errors event
    /// </summary>
    public class ErrorsEventArgs : EventArgs
    {
    }

    /// <summary>
    /// Arguments of the FileExists event
    /// </summary>
    public class FileExistEventArgs : EventArgs
    {
    }

    /// <summary>
    /// Arguments of the file transfer events
    /// </summary>
    public class TransferInfoEventArgs : EventArgs
    {
    }

    /// <summary>
    /// Arguments of the MessageReceived event
    /// </summary>
    public class MessageEventArgs : EventArgs
    {
    }
}
