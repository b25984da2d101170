using System.Windows.Forms;
using System.Management;
namespace Monitoring
{
	public class GameListing
	{
	}
}
