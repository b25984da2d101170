using System;
using System.IO;
using System.Drawing;
using System.Drawing.Imaging;
using System.Resources;
using System.Windows.Forms;
using System.ComponentModel;
using System.Drawing.Design;
using System.Reflection;
using System.Net;

namespace CaldeNo.GHHTMLExporter
{
	/// <summary>
	/// Summary description for GHHTMLExporter.
	/// </summary>
	public class GHHTMLExporter : System.ComponentModel.Component
	{
		private System.ComponentModel.Container components = null;
		private RightToLeft rtl=RightToLeft.Inherit;
		private string _FileName=string.Empty;
		/// <summary>
		/// The default matches the resource file name, so the src and the copied file agree unless
		/// this is changed.
		/// </summary>
		private string _LogoAddress="PSLogo.jpg";
		private string _FromText="From";
		private string _ToText="To";
		private string _ExportDateText="Export Date";
		private string _GeneralFooterText="Created by Example Labs® GameHouse™ v3.00";
		private string _ChartTypeText="Type";
		
		private string _TitleFontName="Times New Roman";
		/// <summary>
		/// The font sizes are HTML font size values, which run from 1 to 7. They are not point
		/// sizes.
		/// </summary>
		private int _TitleFontSize=4;

		private string _GeneralFontName="Times New Roman";
		private int _GeneralFontSize=4;

		private string _TableHeaderFontName="Times New Roman";
		private int _TableHeaderFontSize=4;

		private string _TableDetailsFontName="Arial";
		private int _TableDetailsFontSize=3;

		private string _GeneralFooterFontName="Times New Roman";
		private int _GeneralFooterFontSize=3;

		private string _TablePrivateHeaderFontName="Times New Roman";
		private int _TablePrivateHeaderFontSize=4;
		private string _TablePrivateTitleFontName="Times New Roman";
		private int _TablePrivateTitleFontSize=4;

		#region Components Constructor
		public GHHTMLExporter()
		{
			InitializeComponent();

			// By default the page is written to the application's startup folder. Set FileName
			// before exporting to change this.
			this._FileName=Application.StartupPath+"\\GHExporter.HTML";
		}
		#endregion

		#region Components Dispose
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		#endregion
		/// <summary>
		/// This isn't editable in the designer.
		/// </summary>
		#region Init Components
		private void InitializeComponent()
		{
			components = new System.ComponentModel.Container();
		}
		#endregion		

		#region Public Methods (ExportDetailes,...)
		/// <summary>
		/// Exports details to an HTML file
		/// </summary>
		/// <param name="Title">Html page title</param>
		/// <param name="From">First search criterion</param>
		/// <param name="To">Second search criterion</param>
		/// <param name="ExportDate">Export date</param>
		/// <param name="Details">Details to export (2D array)</param>
		public void ExportDetails(string Title, string From, string To, string ExportDate, string[,] Details)
		{
			// FileMode.CreateNew throws if the file already exists, so any previous export at this
			// path is removed first. This sequence is repeated in every Export method.
			if (File.Exists(this.FileName)) File.Delete(this.FileName);

			using (FileStream ObjF=new FileStream(this.FileName,FileMode.CreateNew,FileAccess.ReadWrite,FileShare.ReadWrite))
			using (StreamWriter ObjW=new StreamWriter(ObjF))
			{
				WriteStart(ObjW,Title);
				// From and To are shown only when they are not empty. The details export passes no
				// chart type.
				WriteTitlePart(ObjW,Title,ExportDate,From,To,string.Empty);
				WriteContent(ObjW,string.Empty,string.Empty,Details,true);
				WriteEnd(ObjW);

				ObjW.Close();
				ObjF.Close();
			}

			// The logo is copied only after the writer and stream are closed. An exception while
			// writing leaves the page without its logo.
			CopyLogoToDest();
		}

		/// <summary>
		/// Exports account informations to an HTML file
		/// </summary>
		/// <param name="Title">Html page title</param>
		/// <param name="ExportDate">Export date</param>
		/// <param name="FirstTable">information of First table</param>
		/// <param name="SecTable">information of Second table</param>
		public void ExportAcountInfo(string Title, string ExportDate, TableInfo FirstTable, TableInfo SecTable)
		{
			if (File.Exists(this.FileName)) File.Delete(this.FileName);

			using (FileStream ObjF=new FileStream(this.FileName,FileMode.CreateNew,FileAccess.ReadWrite,FileShare.ReadWrite))
			using (StreamWriter ObjW=new StreamWriter(ObjF))
			{
				WriteStart(ObjW,Title);
				WriteTitlePart(ObjW,Title,ExportDate,string.Empty,string.Empty,string.Empty);
				// Both tables are written one after the other on the same page. Each TableInfo's
				// Header and Footer are only emitted when they are not empty.
				WriteContent(ObjW,FirstTable.Header,FirstTable.Footer,FirstTable.Table,false);
				WriteContent(ObjW,SecTable.Header,SecTable.Footer,SecTable.Table,false);
				WriteEnd(ObjW);

				ObjW.Close();
				ObjF.Close();
			}

			CopyLogoToDest();
		}

		/// <summary>
		/// Exports search results to an HTML file
		/// </summary>
		/// <param name="Title">Html page title</param>
		/// <param name="ExportDate">Export date</param>
		/// <param name="SearchResults">Results to export (2D array)</param>
		public void ExportSearchResults(string Title,string ExportDate, string [,] SearchResults)
		{
			if (File.Exists(this.FileName)) File.Delete(this.FileName);

			using (FileStream ObjF=new FileStream(this.FileName,FileMode.CreateNew,FileAccess.ReadWrite,FileShare.ReadWrite))
			using (StreamWriter ObjW=new StreamWriter(ObjF))
			{
				WriteStart(ObjW,Title);
				WriteTitlePart(ObjW,Title,ExportDate,string.Empty,string.Empty,string.Empty);
				WriteContent(ObjW,string.Empty,string.Empty,SearchResults,true);
				WriteEnd(ObjW);

				ObjW.Close();
				ObjF.Close();
			}

			CopyLogoToDest();
		}

		/// <summary>
		/// Exports GamesChart to an HTML file
		/// </summary>
		/// <param name="Title">Html page title</param>
		/// <param name="From">First search criterion</param>
		/// <param name="To">Second search criterion</param>
		/// <param name="ExportDate">Export date</param>
		/// <param name="ImageAddress">Address of Chart image</param>
		/// <param name="Header">Header of Chart</param>
		/// <param name="Footer">Footer of Chart</param>
		/// <param name="chartSize">Size of the ChartImage</param>
		public void ExportGamesChart(string Title, string From, string To, string ExportDate, string ImageAddress, string Header, string Footer, ChartSize chartSize)
		{
			if (File.Exists(this.FileName)) File.Delete(this.FileName);

			using (FileStream ObjF=new FileStream(this.FileName,FileMode.CreateNew,FileAccess.ReadWrite,FileShare.ReadWrite))
			using (StreamWriter ObjW=new StreamWriter(ObjF))
			{
				WriteStart(ObjW,Title);
				WriteTitlePart(ObjW,Title,ExportDate,From,To,string.Empty);
				// This calls the image overload of WriteContent, which is chosen by the string
				// ImageAddress argument. ImageAddress is used as-is as the img src and is not copied
				// by this class.
				WriteContent(ObjW,Header,Footer,ImageAddress, chartSize);
				WriteEnd(ObjW);

				ObjW.Close();
				ObjF.Close();
			}

			CopyLogoToDest();
		}

		/// <summary>
		/// Exports a chart to an HTML file
		/// </summary>
		/// <param name="Title">Html page title</param>
		/// <param name="From">First search criterion</param>
		/// <param name="To">Second search criterion</param>
		/// <param name="ExportDate">Export date</param>
		/// <param name="ImageAddress">Address of Chart image</param>
		/// <param name="Header">Header of Chart</param>
		/// <param name="Footer">Footer of Chart</param>
		/// <param name="ChartType">Chart Type</param>
		public void ExportChart(string Title, string From, string To, string ExportDate, string ImageAddress, string Header, string Footer, string ChartType, ChartSize chartSize)
		{
			if (File.Exists(this.FileName)) File.Delete(this.FileName);

			using (FileStream ObjF=new FileStream(this.FileName,FileMode.CreateNew,FileAccess.ReadWrite,FileShare.ReadWrite))
			using (StreamWriter ObjW=new StreamWriter(ObjF))
			{
				WriteStart(ObjW,Title);
				// The chart export is the only one that passes a chart type, so only it shows the
				// "Type" line.
				WriteTitlePart(ObjW,Title,ExportDate,From,To,ChartType);
				WriteContent(ObjW,Header,Footer,ImageAddress, chartSize);
				WriteEnd(ObjW);

				ObjW.Close();
				ObjF.Close();
			}

			CopyLogoToDest();
		}
		#endregion

		#region Private Methods (Write*,CopyLogoToDest)

		private void WriteContent(StreamWriter ObjW, string Header, string Footer, string ImageAddress, ChartSize chartSize)
		{
			// An empty header omits the whole paragraph. A negative bottom margin pulls the chart
			// up toward the header.
			if (Header!=string.Empty)
			{
				ObjW.WriteLine("<p style=\"margin-left: 30; margin-top: 20; margin-bottom: -20\" align=\"center\">");
				ObjW.WriteLine("<font face=\""+this.TablePrivateHeaderFontName+"\" size=\""+this.TablePrivateHeaderFontSize+"\" color=\"#0000FF\">"+WebUtility.HtmlEncode(Header)+"</font></p>");
			}

			// A zero width or height is replaced with the default of 512 x 376. ChartSize is a
			// struct passed by value, so the caller's copy is not changed.
			if (chartSize.Width==0)	chartSize.Width=512;
			if (chartSize.Height==0) chartSize.Height=376;			

			ObjW.WriteLine("<p style=\"margin-left: 30; margin-top: 20; margin-bottom: 0\" align=\"center\">");
			ObjW.WriteLine("<img border=\"0\" src=\""+WebUtility.HtmlEncode(ImageAddress)+"\" width=\""+chartSize.Width+"\" height=\""+chartSize.Height+"\"></p>");

			if (Footer!=string.Empty)
			{
				ObjW.WriteLine("<p style=\"margin-left: 30; margin-top: 5; margin-bottom: 15\" align=\"center\">");
				// Footers use the private title font, which is a separate setting from the private
				// header font even though both default to the same face and size.
				ObjW.WriteLine("<font face=\""+this.TablePrivateTitleFontName+"\" size=\""+this.TablePrivateTitleFontSize+"\" color=\"#0000FF\">"+WebUtility.HtmlEncode(Footer)+"</font></p>");
			}
		}
		private void WriteTitlePart(StreamWriter ObjW, string Title, string ExportDate, string From, string To, string ChartType)
		{
			// When all five values are empty the title block is skipped entirely, and the page
			// goes straight from logo to content.
			if (Title==string.Empty && ExportDate==string.Empty && From==string.Empty && To==string.Empty && ChartType==string.Empty) return;
			
			ObjW.WriteLine("<table border=\"1\" id=\"table2\" style=\"margin-left: 30; margin-top: 30\" cellspacing=\"1\" bgcolor=\"#EAEAEA\" width=\"93%\" bordercolorlight=\"#000000\" bordercolordark=\"#000000\">");
			ObjW.WriteLine("\t<tr>");
			ObjW.WriteLine("\t\t<td bordercolorlight=\"#FFFFEA\" bordercolordark=\"#FFFFEA\">");

			if (Title!=string.Empty)
			{
				ObjW.WriteLine("\t\t<p style=\"margin-top: 0; margin-bottom: 0; margin-left: 0\">");
				ObjW.WriteLine("\t\t<font size=\""+TitleFontSize+"\" color=\"#000080\" face=\""+TitleFontName+"\">"+WebUtility.HtmlEncode(Title)+"</font>");
			}

			if (ChartType!=string.Empty)
			{
				ObjW.WriteLine("\t\t<p style=\"margin-top: 0; margin-bottom: 0; margin-left: 0\">");
				// The label texts (ChartTypeText, ExportDateText, FromText, ToText) are written
				// raw. Only the caller-supplied values are HTML-encoded.
				ObjW.WriteLine("\t\t<font size=\""+GeneralFontSize+"\" face=\""+GeneralFontName+"\">"+ChartTypeText+": "+WebUtility.HtmlEncode(ChartType)+"</font>");
			}

			if (ExportDate!=string.Empty)
			{
				ObjW.WriteLine("\t\t<p style=\"margin-top: 0; margin-bottom: 0; margin-left: 0\">");
				ObjW.WriteLine("\t\t<font size=\""+GeneralFontSize+"\" face=\""+GeneralFontName+"\">"+ExportDateText+": "+WebUtility.HtmlEncode(ExportDate)+"</font>");
			}

			if (From!=string.Empty)
			{
				ObjW.WriteLine("\t\t<p style=\"margin-top: 0; margin-bottom: 0; margin-left: 0\">");
				ObjW.WriteLine("\t\t<font size=\""+GeneralFontSize+"\" face=\""+GeneralFontName+"\">"+FromText+": "+WebUtility.HtmlEncode(From)+"</font>");
			}

			if (To!=string.Empty)
			{
				ObjW.WriteLine("\t\t<p style=\"margin-top: 0; margin-bottom: 0; margin-left: 0\">");
				ObjW.WriteLine("\t\t<font size=\""+GeneralFontSize+"\" face=\""+GeneralFontName+"\">"+ToText+": "+WebUtility.HtmlEncode(To)+"</font></td>");
			}

			ObjW.WriteLine("\t</tr>");
			ObjW.WriteLine("</table>");
		}

		private void WriteContent(StreamWriter ObjW, string Header, string Footer, string[,] Details,bool HeaderIsProp)
		{
			if (Header!=string.Empty)
			{
				// The -15 bottom margin pulls the table up under its header text.
				ObjW.WriteLine("<p style=\"margin-left: 30; margin-top: 20; margin-bottom: -15\" >");
				ObjW.WriteLine("<font face=\""+this.TablePrivateHeaderFontName+"\" size=\""+this.TablePrivateHeaderFontSize+"\" color=\"#0000FF\">"+WebUtility.HtmlEncode(Header)+"</font></p>");
			}

			ObjW.WriteLine("<table border=\"1\" width=\"93%\" id=\"table3\" bgcolor=\"#DBDBDB\" style=\"margin-top: 20;margin-left: 30\" bordercolorlight=\"#000080\" bordercolordark=\"#000080\">");
			ObjW.WriteLine("\t<tr>");

			int i=0;
			if (HeaderIsProp)
			{
				// For details and search results, row 0 of the array is the column header row,
				// rendered as th cells. Data rows start at index 1. An array with columns but no
				// rows throws on Details[0,i].
				for (i=0;i<Details.GetLength(1);i++)
				{
					ObjW.WriteLine("\t\t<th nowrap bordercolorlight=\"#000000\" bordercolordark=\"#FFFFFF\">");
					ObjW.WriteLine("\t\t<font face=\""+this.TableHeaderFontName+"\" size=\""+this.TableHeaderFontSize+"\">"+WebUtility.HtmlEncode(Details[0,i])+"</font></th>");
				}
			}
			else
			{
				// Account tables have no header row. Row 0 is rendered with the same plain cell
				// style as the other rows.
				for (int x=0;x<Details.GetLength(1);x++)
				{
					ObjW.WriteLine("\t\t<td bgcolor=\"#FFFFFF\" bordercolorlight=\"#000000\" bordercolordark=\"#000000\" align=\"center\">");
					ObjW.WriteLine("\t\t<font face=\""+this.TableDetailsFontName+"\" size=\""+this.TableDetailsFontSize+"\">"+WebUtility.HtmlEncode(Details[0,x])+"</font></td>");
				}
			}
			ObjW.WriteLine("\t</tr>");

			int j;
			// When the array has a single row, only that first row is written.
			for(i=1;i<Details.GetLength(0);i++)
			{
				ObjW.WriteLine("\t<tr>");

				for (j=0;j<Details.GetLength(1);j++)
				{
					ObjW.WriteLine("\t\t<td bgcolor=\"#FFFFFF\" bordercolorlight=\"#000000\" bordercolordark=\"#000000\" align=\"center\">");
					ObjW.WriteLine("\t\t<font face=\""+this.TableDetailsFontName+"\" size=\""+this.TableDetailsFontSize+"\">"+WebUtility.HtmlEncode(Details[i,j])+"</font></td>");
				}

				ObjW.WriteLine("\t</tr>");
			}

			ObjW.WriteLine("</table>");

			if (Footer!=string.Empty)
			{
				ObjW.WriteLine("<p style=\"margin-left: 30; margin-top: 5; margin-bottom: 15\" >");
				ObjW.WriteLine("<font face=\""+this.TablePrivateTitleFontName+"\" size=\""+this.TablePrivateTitleFontSize+"\" color=\"#0000FF\">"+WebUtility.HtmlEncode(Footer)+"</font></p>");
			}
		}

		private void WriteStart(StreamWriter ObjW, string Title)
		{
			// Only RightToLeft.Yes produces rtl. Inherit, the default, and No both produce ltr.
			if (rtl==RightToLeft.Yes)
				ObjW.WriteLine("<html dir=\"rtl\">");
			else
				ObjW.WriteLine("<html dir=\"ltr\">");
			ObjW.WriteLine("<head>");
			ObjW.WriteLine("<title>"+WebUtility.HtmlEncode(Title)+"</title>");
			ObjW.WriteLine("<meta http-equiv=\"Content-Type\" content=\"text/html; charset=utf-8\">");
			ObjW.WriteLine("</head>");
			ObjW.WriteLine("<body>");
			// LogoAddress is inserted without encoding, as a path relative to the page. The image
			// file itself is put in place by CopyLogoToDest.
			ObjW.WriteLine("<p><a title=\"Example Labs\" target=\"_blank\" href=\"http://www.labs.example\"><img border=\"0\" src=\""+LogoAddress+"\" width=\"191\" height=\"133\"></a></p>");
		}

		private void WriteEnd(StreamWriter ObjW)
		{
			ObjW.WriteLine("<p style=\"margin-top: 20; margin-bottom: 0; margin-left: 30\"><font face=\""+this.GeneralFooterFontName+"\" size=\""+this.GeneralFooterFontSize+"\">");
			// GeneralFooterText is written without encoding, so it may contain markup.
			ObjW.WriteLine("<a href=\"http://www.labs.example/products/gamehouse\">"+GeneralFooterText+"</a></font></p>");
			ObjW.WriteLine("</body>");
			ObjW.WriteLine("</html>");

		}

		private void CopyLogoToDest()
		{
			// The embedded image is first saved as a JPEG in a temporary file of its own, then
			// copied to the page's folder, then deleted, so it never is the logo it replaces.
			string FromLogo=System.IO.Path.Combine(System.IO.Path.GetTempPath(),System.IO.Path.GetRandomFileName());
			string tLogo=this.LogoAddress;
			//writing logo to the temporary file
			ResourceManager ResourceLogo=new ResourceManager("GHHTMLExporter.GHHTMLExporter",Assembly.GetExecutingAssembly());
			Image img=(Image)(ResourceLogo.GetObject("PSLogo"));
			// Saved through a stream, so the path is resolved as every other file path here.
			using (FileStream logoStream=new FileStream(FromLogo,FileMode.Create)) img.Save(logoStream,ImageFormat.Jpeg);

			// Backslashes are needed here because the logo's file path is built from LogoAddress,
			// which is written into the page as a forward-slash URL. The replacement only runs
			// when a '/' occurs after the first character, and then it converts every slash.
			// Example: "img/PSLogo.jpg" becomes "img\PSLogo.jpg".
			if (tLogo.IndexOf("/")>0) tLogo=tLogo.Replace("/","\\");
			// The logo is placed relative to the folder of FileName so that the relative src
			// written by WriteStart resolves next to the page. Example: FileName "C:\out\r.html"
			// with LogoAddress "img/PSLogo.jpg" gives "C:\out\img\PSLogo.jpg".
			tLogo=System.IO.Path.GetDirectoryName(this.FileName)+"\\"+tLogo;
			// Subfolders named in LogoAddress are created on demand, so File.Copy does not fail on
			// a missing directory.
			if(!Directory.Exists(System.IO.Path.GetDirectoryName(tLogo))) 
				Directory.CreateDirectory(System.IO.Path.GetDirectoryName(tLogo));
			// The copy overwrites any existing logo at the destination, so every export refreshes
			// it.
			File.Copy(FromLogo,tLogo,true);
			File.Delete(FromLogo);
			
		}
		#endregion

		#region Properties

		public RightToLeft RightToLeft
		{
			get
			{
				return rtl;
			}
			set
			{
				rtl=value;
			}
		}

		/// <summary>
		/// Exports HTML file to this address
		/// </summary>
		public string FileName
		{
			get
			{
				return this._FileName;
			}
			set
			{
				this._FileName=value;
			}
		}
		/// <summary>
		/// Text of "From" label
		/// </summary>
		[Localizable(true)]
		public string FromText
		{
			get
			{
				return _FromText;
			}
			set
			{
				_FromText=value;
			}
		}

		/// <summary>
		/// Text of "To" label
		/// </summary>
		[Localizable(true)]
		public string ToText
		{
			get
			{
				return _ToText;
			}
			set
			{
				_ToText=value;
			}
		}
		/// <summary>
		/// Text of "Export Date" label
		/// </summary>
		[Localizable(true)]
		public string ExportDateText
		{
			get
			{
				return _ExportDateText;
			}
			set
			{
				_ExportDateText=value;
			}
		}

		/// <summary>
		/// The footer text at the bottom of the HTML page
		/// </summary>
		[Localizable(true)]
		public string GeneralFooterText 
		{
			get
			{
				return _GeneralFooterText;
			}
			set
			{
				_GeneralFooterText=value;
			}
		}
		/// <summary>
		/// The logo at the top of the HTML page
		/// </summary>
		public string LogoAddress
		{
			get
			{
				return this._LogoAddress;
			}
			set
			{
				// Only a backslash after the first character is rejected. The value is used both
				// as an HTML src and as a relative path under the output folder, so separators are
				// expected as '/'.
				if (value.IndexOf("\\")>0) throw new ApplicationException("Invalid '\\' character.");
				this._LogoAddress=value;
			}
		}
		/// <summary>
		/// Text of "Type" Label
		/// </summary>
		[Localizable(true)]
		public string ChartTypeText
		{
			get
			{
				return _ChartTypeText;
			}
			set
			{
				_ChartTypeText=value;
			}
		}

		/// <summary>
		/// Name of Title font
		/// </summary>
		public string TitleFontName 
		{
			get
			{
				return _TitleFontName;
			}
			set
			{
				_TitleFontName=value;
			}
		}

		/// <summary>
		/// Size of Title font
		/// </summary>
		public int TitleFontSize 
		{
			get
			{
				return _TitleFontSize;
			}
			set
			{
				_TitleFontSize=value;
			}
		}
		/// <summary>
		/// Name of general font
		/// </summary>
		public string GeneralFontName
		{
			get
			{
				return _GeneralFontName;
			}
			set
			{
				_GeneralFontName=value;
			}
		}

		/// <summary>
		/// Size of general font
		/// </summary>
		public int GeneralFontSize
		{
			get
			{
				return _GeneralFontSize;
			}
			set
			{
				_GeneralFontSize=value;
			}
		}

		/// <summary>
		/// Name of teble header font
		/// </summary>
		public string TableHeaderFontName
		{
			get
			{
				return _TableHeaderFontName;
			}
			set
			{
				_TableHeaderFontName=value;
			}
		}

		/// <summary>
		/// Size of table header font
		/// </summary>
		public int TableHeaderFontSize
		{
			get
			{
				return _TableHeaderFontSize;
			}
			set
			{
				_TableHeaderFontSize=value;
			}
		}

		/// <summary>
		/// Name of table details font
		/// </summary>
		public string TableDetailsFontName
		{
			get
			{
				return _TableDetailsFontName;
			}
			set
			{
				_TableDetailsFontName=value;
			}
		}

		/// <summary>
		/// Size of table details font
		/// </summary>
		public int TableDetailsFontSize
		{
			get
			{
				return _TableDetailsFontSize;
			}
			set
			{
				_TableDetailsFontSize=value;
			}
		}

		/// <summary>
		///Name of the footer font
		/// </summary>
		public string GeneralFooterFontName 
		{
			get
			{
				return _GeneralFooterFontName;
			}
			set
			{
				_GeneralFooterFontName=value;
			}
		}
		/// <summary>
		/// Size of the footer font
		/// </summary>
		public int GeneralFooterFontSize
		{
			get
			{
				return _GeneralFooterFontSize;
			}
			set
			{
				_GeneralFooterFontSize=value;
			}
		}

		/// <summary>
		/// Name of the font of table private headers
		/// </summary>
		public string TablePrivateHeaderFontName
		{
			get
			{
				return this._TablePrivateHeaderFontName;
			}
			set
			{
				this._TablePrivateHeaderFontName=value;
			}
		}

		/// <summary>
		/// Size of the font of table private headers
		/// </summary>
		private int TablePrivateHeaderFontSize
		{
			get
			{
				return _TablePrivateHeaderFontSize;
			}
			set
			{
				_TablePrivateHeaderFontSize=value;
			}
		}

		/// <summary>
		/// Name of the font of table private titles
		/// </summary>
		private string TablePrivateTitleFontName
		{
			get
			{
				return this._TablePrivateTitleFontName;
			}
			set
			{
				this._TablePrivateTitleFontName=value;
			}
		}

		/// <summary>
		/// Size of the font of table private titles
		/// </summary>
		private int TablePrivateTitleFontSize
		{
			get
			{
				return _TablePrivateTitleFontSize;
			}
			set
			{
				_TablePrivateTitleFontSize=value;
			}
		}
		#endregion

		#region Product Information

		public string Company
		{
			get
			{
				return "ExampleLabs®";
			}
		}

		public string Copyright
		{
			get
			{
				return "Copyright © 2002-2005 Example Labs";
			}
		}

		public string ProductFullName
		{
			get
			{
				return "PS® GameHouse™ HTMLExporter";
			}
		}

		public string ProductVersion
		{
			get
			{
				return "1.0.0.0";
			}
		}

		#endregion
	}

}
