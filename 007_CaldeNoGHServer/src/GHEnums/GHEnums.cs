/*
 * Declares three enums: numeric error codes with explicit values, and two lists of internal
 * message kinds, one from server to client and one from client to server, whose values come from
 * their position.
 */
using System;
using System.Linq;

namespace CaldeNo.GHServer.GHEnums
{
    /// <summary>
    /// Error Enum
    /// </summary>
    public enum ErrorsEnum
    {
        /// <summary>
        /// Only this member is far outside the small sequential range of the other codes, so code
        /// that assumes error values are small and contiguous will not hold.
        /// </summary>
        CanNotCreateSession = 10049,
        SocketIsClosed = 1,
        LocalEndPointIsNull = 2,
        CallerDoesNotHavePermission = 3,
        ErrorInHosting = 4,
        OtherErrors = 5,
        ErrorResolvingAddress = 6,
        AccessIsDeniedToDnsInformation = 7,
        AccessToSaveFileIsDenied = 8,
        /// <summary>
        /// Numbering skips 9 and 10, so no member has those values.
        /// </summary>
        FileDoesNotExist = 11,
        ClientDoesNotExist = 12,
        IPOrPortIsAlreadyInUse = 13,
        InvalidMACAddress = 14,
        InvalidSessionName = 15,
        CanNotSendFileToClient = 16,
        AccessToFileIsDenied = 17,
        ServerNeedRestart = 18
    }

    /// <summary>
    /// Internal Messages from server to client
    /// </summary>
    public enum ServerInternalMessages
    {
        /// <summary>
        /// With no explicit values, members count up from zero in declaration order, so inserting
        /// or reordering members shifts the numbers of every later member.
        /// </summary>
        SendSessionName,
        Welcome,
        Rejected,
        ServerIsFull,
        SendingExternalMessage,
        SendingFile,
        FileRecieved,
        CheckFileAvailAbility,
        Ping,
        Disconnect
    }

    /// <summary>
    /// Internal Messages from client to server
    /// </summary>
    public enum ClientInternalMessages
    {
        /// <summary>
        /// Values count up from zero in declaration order, independently of the server enum, so
        /// equal names in the two enums can have different numbers.
        /// </summary>
        SendingSessionName,
        SendingExternalMessage,
        SendingFile,
        FileAvailabilityResult,
        PingResponse,
        ImAvailable,
        Disconnect
    }
}
