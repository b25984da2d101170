using System;
using CaldeNo.GHServer.GHEventArgs;
using CaldeNo.GHServer.SharedClasses;

namespace CaldeNo.GHServer.GHDelegates
{
    /// <summary>
    /// Multicast delegate of  ClientConnected Event
    /// </summary>
    public delegate void ClientConnectedEventHandler(object sender, ClientConnectionEventArgs e);
    /// <summary>
    /// Multicast delegate of ClientDisconnected Event
    /// </summary>
    public delegate void ClientDisconnectedEventHandler(object sender, ClientConnectionEventArgs e);
    /// <summary>
    /// Multicast delegate of ClientRejected Event
    /// </summary>
    public delegate void ClientRejectedEventHandler(object sender, ClientConnectionEventArgs e);
    /// <summary>
    /// Multicast delegate of ClientUnReachable Event
    /// </summary>
    public delegate void ClientUnReachableEventHandler(object sender, ClientInformation ci);


    /// <summary>
    /// Multicast delegate of Errors Event
    /// </summary>
    public delegate void ErrorsEventHandler(object sender, ErrorsEventArgs e);
    /// <summary>
    /// Multicast delegate of FileExists Event
    /// </summary>
    public delegate void FileExistsEventHandler(object sender, FileExistEventArgs e);
    /// <summary>
    /// Multicast delegate of FileRecieved Event
    /// </summary>
    public delegate void FileRecievedEventHandler(object sender, TransferInfoEventArgs e);
    /// <summary>
    /// Multicast delegate of FileSent Event
    /// </summary>
    public delegate void FileSentEventHandler(object sender, TransferInfoEventArgs e);


    /// <summary>
    /// Multicast delegate of Listening Event
    /// </summary>
    public delegate void ListeningEventHandler(object sender, EventArgs e);


    /// <summary>
    /// Multicast delegate of MessageReceived Event
    /// </summary>
    public delegate void MessageReceivedEventHandler(object sender, MessageEventArgs e);
    /// <summary>
    /// Multicast delegate of MessageSent Event
    /// </summary>
    public delegate void MessageSentEventHandler(object sender, System.EventArgs e);


    /// <summary>
    /// Multicast delegate of ReceivingFile Event
    /// </summary>
    public delegate void ReceivingFileEventHandler(object sender, TransferInfoEventArgs e);
    /// <summary>
    /// Multicast delegate of SendingFile Event
    /// </summary>
    public delegate void SendingFileEventHandler(object sender, TransferInfoEventArgs e);

    
}
