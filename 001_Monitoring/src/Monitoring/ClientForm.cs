using System;

using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Management;
using System.IO;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Timers;
using System.Windows.Forms;
namespace Monitoring
{
	public partial class ClientForm: Form
	{
		// Fields
		internal const char FieldSeparator = '¶';
		/// <summary>
		/// Field and record separators are the same character, so parsing cannot tell them apart.
		/// </summary>
		internal const char RecordSeparator = '¶';
		private const string RegistryKeyPath = "Software\\Talvoza Studio\\GameHouseClient";
		private const string SkinExtension = ".GHSKIN";
		private const string ImageExtension = ".GHIMG";
		private const string ProductKey = "XXXXX-XXXXX-XXXXX-XXXXX-XXXXX";
		private const string UserInterfaceFile = "\\GHClientUI.swf";
		private Client.ServerConnector connector;
		private AxShockwaveFlashObjects.AxShockwaveFlash flashPlayer;
		private Container components;
		public readonly string TimeLimitsFilePath;
		private readonly string skinFolder;
		private readonly string imagesFolder;
		private readonly string adminsFilePath;
		private readonly string historyFilePath;
		private readonly string cacheFilePath;
		private bool isSessionActive;
		private bool isAdminMode;
		private int serverPort;
		private int clientNumber;
		private string serverAddress;
		private string sessionName;
		private Modes.FlashPlayerHost flashHost;
		private Hashtable games;
		private Hashtable runningGames;
		private ClientState state;
		private GameEntry currentGame;
		private DateTime sessionStart;
		private System.Timers.Timer minuteTimer;
		private System.Timers.Timer checkTimer;
		private Thread monitorThread;
		private Process[] processes;
		private ArrayList trackedProcesses;
		private ProcessIdComparer processComparer;
		private ProcessIdKeyComparer processIdComparer;

		// Methods
		public ClientForm()
		{
			components = null;
			isSessionActive = false;
			isAdminMode = false;
			serverPort = 2302;
			clientNumber = 0;
			serverAddress = "192.168.0.100";
			games = null;
			runningGames = new Hashtable();
			state = new ClientState();
			currentGame = null;
			minuteTimer = new System.Timers.Timer();
			checkTimer = new System.Timers.Timer();
			trackedProcesses = new ArrayList();
			processComparer = new ProcessIdComparer();
			processIdComparer = new ProcessIdKeyComparer();
			// Counts this process too, so more than one means another copy is already running.
			if (Process.GetProcessesByName("GameHouseClient").Length > 1)
			{
				ExitDuplicateInstance();
			}
			Application.EnableVisualStyles();
			InitializeComponent();
			// Data files sit under the system folder, so writing them needs enough rights.
			adminsFilePath = Environment.SystemDirectory + "\\DllCache\\AdminsFile.GHD";
			TimeLimitsFilePath = Environment.SystemDirectory + "\\DllCache\\TimeLimits.GHD";
			historyFilePath = Application.StartupPath + "\\GHGamesHistory.ghd";
			imagesFolder = Application.StartupPath + "\\GamesImages\\";
			cacheFilePath = Environment.SystemDirectory + "\\DllCache\\RCache.GHD";
			skinFolder = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\\CaldeNo\\GameHouseClient\\Skin";
			// CreateDirectory here ensures the skin folder exists before the movie is loaded from
			// it.
			if (!Directory.Exists(skinFolder))
			{
				Directory.CreateDirectory(skinFolder);
			}
			Configuration.InputMessageFilter messageFilter = new Configuration.InputMessageFilter();
			// Installed before the form runs, so it sees input messages for the whole application.
			Application.AddMessageFilter(messageFilter);
			Playback.ScreenInspector inspector = new Playback.ScreenInspector();
			Playback.ScreenInspector.ScreenBounds bounds = inspector.GetScreenBounds();
			// Covers the whole screen from the top-left corner.
			Top = Left = 0;
			Height = bounds.Height;
			Width = bounds.Width;
			ConfigureLayout();
			flashHost = new Modes.FlashPlayerHost(flashPlayer);
			// The movie path needs skinFolder set, so this must follow the path setup.
			flashHost.LoadMovie(skinFolder + UserInterfaceFile);
			flashPlayer.Select();
			// Ticks every 60000 ms, one minute, and stays off until enabled.
			minuteTimer.Interval = 60000;
			minuteTimer.Enabled = false;
			minuteTimer.Elapsed += new ElapsedEventHandler(OnMinuteElapsed);
			checkTimer.Elapsed += new ElapsedEventHandler(UpdateStatus);
			// Settings and games load before the connector is created and the status is first
			// updated.
			LoadSettings();
			LoadGames();
			connector = new Client.ServerConnector();
			connector.LoadAdmins(adminsFilePath);
			UpdateStatus();
		}

		private void ExitDuplicateInstance()
		{
			// Only this new copy ends; the one already running is left alone.
			Environment.Exit(0);
		}

		private void ConfigureLayout()
		{
			flashPlayer.Dock = DockStyle.Fill;
			TopMost = true;
		}

		private void LoadSettings()
		{
			using (Microsoft.Win32.RegistryKey key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RegistryKeyPath))
			{
				if (key == null)
				{
					return;
				}
				serverAddress = Convert.ToString(key.GetValue("ServerIP", serverAddress));
				serverPort = Convert.ToInt32(key.GetValue("ServerPort", serverPort));
				clientNumber = Convert.ToInt32(key.GetValue("ClientNumber", clientNumber));
				sessionName = Convert.ToString(key.GetValue("SessionName", sessionName));
			}
		}

		private void LoadGames()
		{
			games = new Hashtable();
			if (!File.Exists(cacheFilePath))
			{
				return;
			}
			// The cache holds title and path pairs, all fields split by the same separator.
			string[] fields = File.ReadAllText(cacheFilePath).Split(FieldSeparator);
			for (int index = 0; index + 1 < fields.Length; index += 2)
			{
				games[fields[index]] = new GameEntry(fields[index], fields[index + 1]);
			}
		}

		private void UpdateStatus()
		{
			processes = Process.GetProcesses();
			Array.Sort(processes, processComparer);
			ArrayList endedGames = new ArrayList();
			foreach (object processId in runningGames.Keys)
			{
				if (Array.BinarySearch(processes, processId, processIdComparer) < 0)
				{
					endedGames.Add(processId);
				}
			}
			foreach (object processId in endedGames)
			{
				runningGames.Remove(processId);
			}
		}

		private void UpdateStatus(object sender, ElapsedEventArgs e)
		{
			UpdateStatus();
		}

		private void OnMinuteElapsed(object sender, ElapsedEventArgs e)
		{
			UpdateStatus();
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
	}
}
