using System;

using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using System.Management;
using System.Text;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using System.Security.Cryptography;
namespace Client
{
	public partial class ServerConnector: System.ComponentModel.Component	
	{
		// Fields
		private bool isConnected;
		private bool isClosing;
		private byte[] receiveBuffer;
		private int receivedLength;
		/// <summary>
		/// -1 means no id has been assigned yet.
		/// </summary>
		private int clientId = -1;
		private string pendingMessage;
		public event Sessions.SessionEventHandler OnReady;
		public event Formats.NotificationHandler OnRecvAnswer;
		public event Playback.PlaybackEventHandler OnConnect;
		public event Modes.FlashCommandHandler OnRecvMessage;
		public event Playback.PlaybackStateHandler OnDisconnect;
		public event Audio.AudioEventHandler OnSocketError;
		public event Sessions.SessionDataHandler OnOpenSimpleSession;
		public event Configuration.ConfigDataHandler OnOpenSharedSession;
		public event Sessions.SessionStatusHandler OnOpenTourney;
		public event Modes.FlashStatusHandler OnOpenSharedTourney;
		public event Configuration.ConfigProgressHandler OnSlaveReady;
		public event Errors.StorageProgressHandler OnSlaveState;
		public event Playback.PlaybackSignalHandler OnEndSimpleGame;
		public event Playback.PlaybackMessageHandler OnUpdateClient;
		public event Protocol.PacketHandler OnRegisterAdmin;
		private string localAddress = string.Empty;
		private System.Net.Sockets.Socket socket;
		private System.Text.StringBuilder messageBuilder;
		private System.Collections.Queue messageQueue;
		private Thread receiveThread;
		private Thread sendThread;
		private bool isRegistered = false;
		/// <summary>
		/// Defaults that must agree with the ClientForm defaults for port and address.
		/// </summary>
		private int serverPort = 2302;
		private string serverAddress = "192.168.0.100";
		private string sessionNameMarker = "@%%-+PS%GAMEHOUSE%SESSIONNAME+-%%#$";
		private string sessionName = string.Empty;
		private string userName = string.Empty;
		private string userCode = string.Empty;
		private string dataFilePath;
		private System.ComponentModel.Container components = null;
		private Errors.StringList admins = new Errors.StringList();
		
		// Methods
		public ServerConnector()
		{
			InitializeComponent();
			// Takes the first resolved address; this throws if the host resolves to none.
			string hostAddress = Dns.GetHostByName(Dns.GetHostName()).AddressList[0].ToString();
			// Split on ':' keeps only the part before any colon, so an IPv6 text is cut at its
			// first group.
			localAddress = Audio.AppConstants.Encode(hostAddress.Split(new char[] { ':' })[0]);
		}
		
		private void InitializeComponent()
		{
			components = new System.ComponentModel.Container();
		}

		/// <summary>
		/// Reads the administrators' user names, one a line; no file, no admins.
		/// </summary>
		public void LoadAdmins(string path)
		{
			dataFilePath = path;
			admins.Clear();
			if (!System.IO.File.Exists(dataFilePath))
			{
				return;
			}
			foreach (string userName in System.IO.File.ReadAllLines(dataFilePath))
			{
				((IList)admins).Add(userName);
			}
		}

		/// <summary>
		/// Disposes designer components only on explicit disposal, not from a finalizer.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}
	}
}
