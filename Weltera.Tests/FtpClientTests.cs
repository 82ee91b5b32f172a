using Xunit;

namespace Weltera.Tests
{
	/// <summary>
	/// The FtpClient members the Test Bed calls, through FTPTest as the Test Bed holds it.
	/// </summary>
	public class FtpClientTests
	{
		[Fact]
		public void TestBedListsTheConsoleFolder()
		{
			FTPTest test = new FTPTest(StandIn.IP, StandIn.User, StandIn.Password, StandIn.Port);
			try
			{
				test.FTP.ChangeDir("C:");

				Assert.Contains("weltera.xml.bak", test.FTP.GetDirList());
				Assert.Contains("weltera.xml", test.FTP.GetFileList("*.*"));
				Assert.Contains(test.FTP.GetDirListA(), l => l.EndsWith(" shoutcast"));
			}
			finally
			{
				test.Dispose();
			}
		}
	}
}
