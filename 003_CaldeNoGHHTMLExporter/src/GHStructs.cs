namespace CaldeNo.GHHTMLExporter
{
	/// <summary>
	/// Summary description for ChartSize.
	/// </summary>
	public struct ChartSize 
	{
		/// <summary>
		/// Height of chart
		/// </summary>
		public int Height;
		/// <summary>
		/// Width of chart
		/// </summary>
		public int Width;
	}
	/// <summary>
	/// Summary description for TableInfo.
	/// this structure is used of exporting Account informations
	/// </summary>
	public struct TableInfo 
	{
		/// <summary>
		/// Header of table
		/// </summary>
		public string Header;
		/// <summary>
		/// Table to export
		/// </summary>
		public string[,] Table;
		/// <summary>
		/// Footer of table
		/// </summary>
		public string Footer;
	}
}
