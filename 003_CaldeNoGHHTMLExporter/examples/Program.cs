using System;
using System.IO;
using CaldeNo.GHHTMLExporter;

namespace GHHTMLExporterExample
{
	/// <summary>
	/// Exports a details table and a chart page, each with its logo, to the folder given on the
	/// command line.
	/// </summary>
	class Program
	{
		static void Main(string[] args)
		{
			string folder = Path.GetFullPath(args.Length > 0 ? args[0] : "export");
			Directory.CreateDirectory(folder);
			GHHTMLExporter exporter = new GHHTMLExporter();

			exporter.FileName = Path.Combine(folder, "details.html");
			exporter.ExportDetails("Client sessions", "2026-12-01", "2026-12-15", DateTime.Today.ToShortDateString(),
				new string[,] { { "Client", "Game", "Minutes" }, { "1", "Chess", "45" }, { "2", "Racing", "30" } });
			Console.WriteLine("wrote " + exporter.FileName);

			exporter.FileName = Path.Combine(folder, "chart.html");
			exporter.LogoAddress = "img/PSLogo.jpg";
			exporter.ExportChart("Income", "2026-12-01", "2026-12-15", DateTime.Today.ToShortDateString(), "chart.png", "Daily income", "All clients", "Bar", new ChartSize());
			Console.WriteLine("wrote " + exporter.FileName);
		}
	}
}
