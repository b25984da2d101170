using System;

namespace CaldeNo.GHServer.SharedClasses
{
    /// <summary>
    /// Information of a client, passed with the ClientUnReachable event
    /// </summary>
    public class ClientInformation
    {
    }
}
