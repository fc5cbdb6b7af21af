/*
 * Declares FileServer, whose constructor and CheckForNewFile have empty bodies and do nothing.
 */
using System.Windows.Forms;

namespace WelroNix
{
	public class FileServer
	{
		public FileServer()
		{
		}

		public void CheckForNewFile()
		{
		}
	}
}
