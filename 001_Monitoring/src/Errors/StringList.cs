using System;

using System.Collections;
using System.Windows.Forms;
using System.Management;
using System.Reflection;
namespace Errors
{
	/// <summary>
	/// DefaultMember makes Item the indexer name seen through reflection.
	/// </summary>
	[DefaultMember("Item")]
	internal class StringList: CollectionBase
	{
		// Methods
		protected override void OnInsert(int index, object value)
		{
			// Rejects any non-string on insert; a null value throws NullReferenceException here
			// instead of ArgumentException.
			if (value.GetType() != typeof(string))
			{
				throw new ArgumentException("Value must be of type String.", "value");
			}
		}
	}
}
