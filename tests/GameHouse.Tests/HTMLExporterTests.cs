using System;
using System.IO;
using CaldeNo.GHHTMLExporter;
using Xunit;

namespace GameHouse.Tests
{
	public class HTMLExporterTests
	{
		private readonly string folder = Path.Combine(Path.GetTempPath(), "ghexport-" + Guid.NewGuid().ToString("N"));
		private readonly GHHTMLExporter exporter = new GHHTMLExporter();

		public HTMLExporterTests()
		{
			Directory.CreateDirectory(folder);
			exporter.FileName = Path.Combine(folder, "page.html");
		}

		private string Page()
		{
			return File.ReadAllText(exporter.FileName);
		}

		[Fact]
		public void ExportDetailsWritesHeaderRowAsThEncodedValuesAndTheLogo()
		{
			exporter.ExportDetails("Sales <1>", "2026-01-01", "", "today", new string[,] { { "Game", "Fee" }, { "A&B", "5" } });

			string page = Page();
			Assert.Contains("Sales &lt;1&gt;", page);
			Assert.Contains("From: 2026-01-01", page);
			Assert.DoesNotContain("To: ", page);
			Assert.Contains(">Game</font></th>", page);
			Assert.Contains(">A&amp;B</font></td>", page);
			Assert.True(File.Exists(Path.Combine(folder, "PSLogo.jpg")));
		}

		[Fact]
		public void ExportAcountInfoWritesBothTablesWithoutHeaderCells()
		{
			TableInfo first = new TableInfo { Header = "Account", Footer = "", Table = new string[,] { { "Name", "Ali" } } };
			TableInfo second = new TableInfo { Header = "", Footer = "Total", Table = new string[,] { { "Paid", "10" }, { "Due", "2" } } };

			exporter.ExportAcountInfo("Info", "today", first, second);

			string page = Page();
			Assert.DoesNotContain("<th", page);
			Assert.Contains(">Account</font></p>", page);
			Assert.Contains(">Ali</font></td>", page);
			Assert.Contains(">Due</font></td>", page);
			Assert.Contains(">Total</font></p>", page);
			Assert.DoesNotContain("From: ", page);
		}

		[Fact]
		public void ExportSearchResultsCopiesTheLogoIntoTheSubfolderOfLogoAddress()
		{
			exporter.LogoAddress = "img/PSLogo.jpg";

			exporter.ExportSearchResults("Found", "today", new string[,] { { "Client" }, { "7" } });

			Assert.Contains("src=\"img/PSLogo.jpg\"", Page());
			Assert.Contains(">Client</font></th>", Page());
			Assert.True(File.Exists(Path.Combine(Path.Combine(folder, "img"), "PSLogo.jpg")));
		}

		[Fact]
		public void ExportToTheDefaultFileInTheStartupFolderKeepsItsLogo()
		{
			GHHTMLExporter startup = new GHHTMLExporter();
			string logo = Path.Combine(System.Windows.Forms.Application.StartupPath, "PSLogo.jpg");

			try
			{
				startup.ExportSearchResults("Found", "today", new string[,] { { "Client" } });
				Assert.True(File.Exists(logo));
			}
			finally
			{
				File.Delete(logo);
				File.Delete(startup.FileName);
			}
		}

		[Fact]
		public void ExportGamesChartDefaultsTheChartSizeAndShowsNoType()
		{
			exporter.ExportGamesChart("Games", "", "June", "today", "chart.png", "Top", "", new ChartSize());

			string page = Page();
			Assert.Contains("src=\"chart.png\" width=\"512\" height=\"376\"", page);
			Assert.Contains("To: June", page);
			Assert.DoesNotContain("From: ", page);
			Assert.DoesNotContain("Type: ", page);
		}

		[Fact]
		public void ExportChartShowsTheTypeAndKeepsAGivenSize()
		{
			exporter.ExportChart("Chart", "May", "June", "today", "c.png", "", "End", "Pie", new ChartSize { Width = 300, Height = 200 });

			string page = Page();
			Assert.Contains("Type: Pie", page);
			Assert.Contains("width=\"300\" height=\"200\"", page);
			Assert.True(File.Exists(Path.Combine(folder, "PSLogo.jpg")));
		}

		[Fact]
		public void LogoAddressWithABackslashThrows()
		{
			Assert.Throws<ApplicationException>(() => exporter.LogoAddress = "img\\PSLogo.jpg");
		}
	}
}
