/*
 * Plain holder for one box's address, nickname, FTP login and port, as returned by
 * AutoDetectAvaBoxes; the empty constructor gives empty strings and Port -1.
 */
namespace Weltera
{
	public class AvaBoxSettings
	{
		public string IP;
		public string XboxNickname;
		public string Username;
		public string Password;
		public int Port;

		public AvaBoxSettings(string strIP, string strNickname, string strUsername, string strPassword, int intPort) 
		{
			IP = strIP;
			XboxNickname = strNickname;
			Username = strUsername;
			Password = strPassword;
			Port = intPort;
		}

		public AvaBoxSettings() 
		{
			IP = "";
			XboxNickname = "";
			Username = "";
			Password = "";
			Port = -1;
		}
	}
}
