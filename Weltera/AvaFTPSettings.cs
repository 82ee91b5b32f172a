/*
 * Connection details that the AvaCommonFunctions overloads unpack into host, login and port
 * arguments; the empty constructor gives empty strings and Port -1.
 */
namespace Weltera
{
	public class AvaFTPSettings
	{
		public string IPAddress;
		public string Username;
		public string Password;
		public int    Port;

		public AvaFTPSettings()
		{
			IPAddress = "";
			Username = "";
			Password = "";
			Port = -1;
		}

		public AvaFTPSettings(string strIPAddress, string strUsername, string strPassword, int intPort)
		{
			IPAddress = strIPAddress;
			Username  = strUsername;
			Password  = strPassword;
			Port      = intPort;
		}
	}
}
