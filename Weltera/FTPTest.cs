/*
 * Wraps one FtpClient with a 10-second timeout, created in the constructor. Dispose closes it.
 * SendCommand returns the client's directory listing, or null after showing the error.
 */
using System;
using System.Windows.Forms;

namespace Weltera
{
	public class FTPTest
	{
		private FtpClient ftp;

		public FTPTest(string ip, string username, string pass, int port)
		{
			ftp = new FtpClient(ip, username, pass, 10, port);
		}

		public FTPTest() 
		{
			ftp = new FtpClient("192.168.0.100", "eldaren", "<FTP_PASSWORD>", 10, 1969);
		}

		public void Dispose()
		{
			ftp.Close();
			ftp = null;
		}
		
		public FtpClient FTP
		{
			get{ return ftp; }
		}

		public string[] SendCommand(string cmdText)
		{
			try 
			{
				// Any exception from the listing is shown in a message box and turned into a null
				// result.
				return ftp.GetDirListA();
			} 
			catch (Exception e) 
			{
				MessageBox.Show(e.Message);
			}

			return null;
		}
	}
}
