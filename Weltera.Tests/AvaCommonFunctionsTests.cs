using System;
using System.IO;
using System.Linq;
using System.Threading;
using Xunit;

namespace Weltera.Tests
{
	public class AvaCommonFunctionsTests
	{
		[Fact]
		public void GetXMLSettingsFromXBoxFetchesTheSameBytes()
		{
			string local = Path.GetTempFileName();

			int result = AvaCommonFunctions.GetXMLSettingsFromXBox(local, "C:/weltera.xml", StandIn.User, StandIn.Password, StandIn.IP, StandIn.Port);

			Assert.Equal(0, result);
			Assert.Equal(File.ReadAllBytes(StandIn.OnBox("C", "weltera.xml")), File.ReadAllBytes(local));
		}

		[Fact]
		public void SetXMLSettingsOnXBoxReplacesTheFileAndKeepsTheOldOneAsBak()
		{
			// The program passes a bare file name under Mono (GetEXEPath is empty there).
			string local = "~tmpconfig.xml";
			byte[] before = File.ReadAllBytes(StandIn.OnBox("C", "weltera.xml"));
			File.WriteAllText(local, "<weltera><language>dansk</language><stamp>" + Guid.NewGuid() + "</stamp></weltera>");

			int result = AvaCommonFunctions.SetXMLSettingsOnXBox(local, "C:", new AvaFTPSettings(StandIn.IP, StandIn.User, StandIn.Password, StandIn.Port));

			Assert.Equal(0, result);
			Assert.Equal(File.ReadAllBytes(local), File.ReadAllBytes(StandIn.OnBox("C", "weltera.xml")));
			Assert.Equal(before, File.ReadAllBytes(StandIn.OnBox("C", "weltera.xml.bak")));
			Assert.False(File.Exists(StandIn.OnBox("C", local)));
		}

		[Fact]
		public void RebootXBOXReachesTheConsole()
		{
			int before = RebootsLogged();

			int result = AvaCommonFunctions.RebootXBOX(StandIn.User, StandIn.Password, StandIn.IP, StandIn.Port);

			Assert.Equal(0, result);
			Assert.Equal(before + 1, RebootsLogged());
		}

		[Fact]
		public void SetCurrentShoutcastURLUploadsTheURL()
		{
			string url = "http://127.0.0.1:8000/" + Guid.NewGuid();

			// As the program calls it: two slots, only the first filled.
			int result = AvaCommonFunctions.SetCurrentShoutcastURL(new string[] {url, null}, "C:", StandIn.IP, StandIn.User, StandIn.Password, StandIn.Port);

			Assert.Equal(0, result);
			Assert.Equal(url, File.ReadAllText(StandIn.OnBox("C", "shoutcast", "AvaConfig.sc")));
		}

		[Fact]
		public void GetEEPROMBackupFetchesTheSameBytes()
		{
			string local = Path.GetTempFileName();

			int result = AvaCommonFunctions.GetEEPROMBackup(local, StandIn.IP, StandIn.User, StandIn.Password, StandIn.Port);

			Assert.Equal(0, result);
			Assert.Equal(File.ReadAllBytes(StandIn.OnBox("E", "TDATA", "080299ff", "EEPROM_BACKUP.BIN")), File.ReadAllBytes(local));
		}

		[Fact]
		public void NothingListeningGivesUnableToConnect()
		{
			Assert.Equal(FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CONNECT,
				AvaCommonFunctions.GetXMLSettingsFromXBox(Path.GetTempFileName(), "C:/weltera.xml", StandIn.User, StandIn.Password, StandIn.IP, 1));
		}

		[Fact]
		public void WrongPasswordGivesUnableToConnect()
		{
			Assert.Equal(FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CONNECT,
				AvaCommonFunctions.GetEEPROMBackup(Path.GetTempFileName(), StandIn.IP, StandIn.User, "wrong", StandIn.Port));
		}

		[Fact]
		public void MissingRemoteFolderGivesUnableToChangeDirs()
		{
			Assert.Equal(FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CHANGE_DIRS,
				AvaCommonFunctions.SetXMLSettingsOnXBox("~tmpconfig.xml", "C:/missing", StandIn.User, StandIn.Password, StandIn.IP, StandIn.Port));
		}

		[Fact]
		public void MissingRemoteFileGivesUnableToLocateConfig()
		{
			Assert.Equal(FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_LOCATE_CONFIG,
				AvaCommonFunctions.GetXMLSettingsFromXBox(Path.GetTempFileName(), "C:/missing.xml", StandIn.User, StandIn.Password, StandIn.IP, StandIn.Port));
		}

		private static int RebootsLogged()
		{
			// The stand-in prints one line per SITE REBOOT; give its output a moment to land.
			Thread.Sleep(200);
			using (FileStream log = new FileStream(StandIn.Log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
				return new StreamReader(log).ReadToEnd().Split('\n').Count(l => l.StartsWith("REBOOT requested"));
		}
	}
}
