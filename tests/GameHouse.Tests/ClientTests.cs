using System;
using System.Collections;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using Microsoft.Win32;
using Monitoring;
using Xunit;

namespace GameHouse.Tests
{
	public class ClientTests
	{
		private const string RegistryKeyPath = "Software\\Talvoza Studio\\GameHouseClient";

		private static string TempFile(string text)
		{
			string path = Path.Combine(Path.GetTempPath(), "gh-client-" + Guid.NewGuid().ToString("N"));
			File.WriteAllText(path, text);
			return path;
		}

		[Fact]
		public void StartsCoveringTheScreenWithTheSkinMovieAndTheRegistrySettings()
		{
			using (RegistryKey key = Registry.LocalMachine.CreateSubKey(RegistryKeyPath))
			{
				key.SetValue("ServerIP", "127.0.0.1");
				key.SetValue("ServerPort", 4040);
				key.SetValue("SessionName", "Hall");
			}
			ClientForm client;
			try
			{
				client = new ClientForm();
			}
			finally
			{
				Registry.LocalMachine.DeleteSubKeyTree(RegistryKeyPath);
			}

			Assert.Equal("127.0.0.1", Harness.Field<string>(client, "serverAddress"));
			Assert.Equal(4040, Harness.Field<int>(client, "serverPort"));
			Assert.Equal(0, Harness.Field<int>(client, "clientNumber"));
			Assert.Equal("Hall", Harness.Field<string>(client, "sessionName"));
			Assert.Equal(FormBorderStyle.None, client.FormBorderStyle);
			Assert.Equal(Screen.PrimaryScreen.Bounds.Size, client.Size);
			Assert.True(client.TopMost);
			Control flash = Harness.Field<Control>(client, "flashPlayer");
			Assert.EndsWith("Skin\\GHClientUI.swf", Harness.Field<string>(flash, "movie"));
		}

		[Fact]
		public void LoadsGamesFromTheCacheAndAdminsFromTheirFile()
		{
			ClientForm client = new ClientForm();
			typeof(ClientForm).GetField("cacheFilePath", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)
				.SetValue(client, TempFile("Chess¶C:\\Games\\chess.exe¶Racing¶C:\\Games\\race.exe¶"));
			Harness.Call(client, "LoadGames");
			Hashtable games = Harness.Field<Hashtable>(client, "games");
			Assert.Equal(2, games.Count);
			Assert.Equal("C:\\Games\\race.exe", Harness.Field<string>(games["Racing"], "path"));

			Client.ServerConnector connector = Harness.Field<Client.ServerConnector>(client, "connector");
			connector.LoadAdmins(TempFile("ali\nsara\n"));
			Assert.Equal(new[] { "ali", "sara" }, Harness.Field<IList>(connector, "admins"));
			connector.LoadAdmins(TempFile("") + ".missing");
			Assert.Empty(Harness.Field<IList>(connector, "admins"));
		}

		[Fact]
		public void MonitoringDropsAnEndedGameAndKeepsARunningOne()
		{
			ClientForm client = new ClientForm();
			Process ended = Process.Start(new ProcessStartInfo("true") { UseShellExecute = false });
			ended.WaitForExit();
			Hashtable runningGames = Harness.Field<Hashtable>(client, "runningGames");
			int live = Process.GetCurrentProcess().Id;
			runningGames[live] = new GameEntry("Chess", "chess.exe");
			runningGames[ended.Id] = new GameEntry("Racing", "race.exe");

			Harness.Call(client, "UpdateStatus", null, null);

			Assert.True(runningGames.ContainsKey(live));
			Assert.False(runningGames.ContainsKey(ended.Id));
		}

		[Fact]
		public void InputFilterSwallowsAltF4AndPassesOtherKeys()
		{
			Configuration.InputMessageFilter filter = new Configuration.InputMessageFilter();
			Message altF4 = Message.Create(IntPtr.Zero, 0x104, (IntPtr)Keys.F4, IntPtr.Zero);
			Message altTab = Message.Create(IntPtr.Zero, 0x104, (IntPtr)Keys.Tab, IntPtr.Zero);
			Message f4 = Message.Create(IntPtr.Zero, 0x100, (IntPtr)Keys.F4, IntPtr.Zero);

			Assert.True(filter.PreFilterMessage(ref altF4));
			Assert.False(filter.PreFilterMessage(ref altTab));
			Assert.False(filter.PreFilterMessage(ref f4));
		}

		[Fact]
		public void VolumeControlOpensTheSpeakersVolumeWithItsRange()
		{
			Audio.VolumeControl volume = new Audio.VolumeControl();

			Assert.NotEqual(IntPtr.Zero, Harness.Field<IntPtr>(volume, "mixerHandle"));
			Assert.Equal(0u, Harness.Field<uint>(volume, "volumeMinimum"));
			Assert.Equal(65535u, Harness.Field<uint>(volume, "volumeMaximum"));
		}

		[Fact]
		public void SettingsFormOpensOnItsFirstChoiceAndClosesWithAcceptOrCancel()
		{
			foreach (string button in new[] { "acceptButton", "cancelButton" })
			{
				Ui.SettingsForm settings = new Ui.SettingsForm();
				Assert.Equal(0, Harness.Field<ComboBox>(settings, "choiceComboBox").SelectedIndex);
				settings.Shown += delegate { Harness.Field<Button>(settings, button).PerformClick(); };

				DialogResult result = settings.ShowDialog();

				Assert.Equal(button == "acceptButton" ? DialogResult.OK : DialogResult.Cancel, result);
			}
		}
	}
}
