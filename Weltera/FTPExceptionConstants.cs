/*
 * Integer error codes returned by the AvaCommonFunctions FTP helpers, which return 0 on success
 * instead.
 */
namespace Weltera
{
	public class FTPExceptionConstants
	{
		public static int FTP_EXCEPTION_UNKNOWN_EXCEPTION = 3000;
		public static int FTP_EXCEPTION_UNABLE_TO_CONNECT = 3001;
		public static int FTP_EXCEPTION_UNABLE_TO_LOCATE_CONFIG = 3002;
		public static int FTP_EXCEPTION_UNABLE_TO_CHANGE_DIRS = 3003;
		public static int FTP_EXCEPTION_UNABLE_TO_UPLOAD_FILE = 3004;
		public static int FTP_EXCEPTION_UNABLE_TO_CREATE_TEMP_FILE = 3005;
        public static int FTP_EXCEPTION_UNABLE_TO_DELETE_TEMP_FILE = 3006;
	}
}
