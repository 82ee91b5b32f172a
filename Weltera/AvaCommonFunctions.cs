/*
 * Static helpers for working with a box over FTP. Each FTP helper opens its own FtpClient, does
 * one job (fetch or replace the settings XML, reboot, upload a Shoutcast list, fetch the EEPROM
 * backup) and closes the client before returning. They return 0 on success or the
 * FTPExceptionConstants code for the step that failed. The overloads taking AvaFTPSettings only
 * unpack its fields into the string-based versions. AutoDetectAvaBoxes instead shows the detection
 * form and hands back the chosen AvaBoxSettings or null.
 */
using System;
using System.Windows.Forms;

namespace Weltera
{
	public class AvaCommonFunctions
	{
		/// <summary>
		/// Fixed remote file read by GetEEPROMBackup.
		/// </summary>
		const string EEPROM_REMOTE_PATH = "E:\\TDATA\\080299ff\\EEPROM_BACKUP.BIN";
		
		/// <summary>
		/// Returns the form's SelectedAvaBox only when its ModalResult is OK; any exception is
		/// written to the console and gives null. The form is disposed in every case.
		/// </summary>
		public static AvaBoxSettings AutoDetectAvaBoxes(Form aOwner)
		{
			frmDetectAvaBoxes f = new frmDetectAvaBoxes();

			try 
			{
				f.Show(aOwner);

				if (f.ModalResult == DialogResult.OK) 
					return f.SelectedAvaBox;
				else 
					return null;
			} 
			catch(Exception e)
			{
				Console.WriteLine(e.Message);
				return null;
			}
            finally
            {
                f.Dispose();
                f = null;
            }
		}

		public static int GetXMLSettingsFromXBox(string strLocalFileName, string strRemoteFileName, string strUsername, string strPassword, string strIP, int intPort)
		{
			FtpClient ftp;

			try
			{
				// A failure to construct the client is the only case reported as
				// UNABLE_TO_CONNECT; the client is not created, so there is nothing to close.
				ftp = new FtpClient(strIP, strUsername, strPassword, 3, intPort);
			}
			catch (Exception)
			{ 
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CONNECT;
			}

			try 
			{
				// Binary mode, no resume; a download failure is reported as a missing config
				// rather than a transfer error.
				ftp.Download(strRemoteFileName, strLocalFileName, true, false);
			} 
			catch (Exception) 
			{
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_LOCATE_CONFIG;
			}
            finally
            {
                // Runs after both the success path and the download failure, so the session is
                // closed before either return value is used.
                ftp.Close();
                ftp = null;
            }

            return 0;
		}

		public static int GetXMLSettingsFromXBox(string strLocalFileName, string strRemotePath, AvaFTPSettings objSettings)
		{
			return GetXMLSettingsFromXBox(strLocalFileName, strRemotePath, objSettings.Username, objSettings.Password, objSettings.IPAddress, objSettings.Port);
		}

		public static int SetXMLSettingsOnXBox(string strLocalFileName, string strRemotePath, string strUsername, string strPassword, string strIP, int intPort)
		{
			FtpClient ftp;
			// Takes the part after the last backslash, e.g. "C:\\tmp\\new.xml" gives "new.xml";
			// with no backslash LastIndexOf is -1, so the whole string is used. This is the name
			// Upload leaves on the box.
			string strAvaTempFileName = strLocalFileName.Substring(strLocalFileName.LastIndexOf("\\") +1);

			try 
			{ 
				ftp = new FtpClient(strIP, strUsername, strPassword, 3, intPort);
			}
			catch (Exception) 
			{
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CONNECT;
			}

			try 
			{ 
				ftp.ChangeDir(strRemotePath);
			}
			catch (Exception)
			{
				// Each early return closes the client itself because these try blocks have no
				// finally.
				ftp.Close();
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CHANGE_DIRS;
			}

			try 
			{
				// Old backup is deleted first so the current weltera.xml can be renamed onto the
				// .bak name.
				ftp.DeleteFile("weltera.xml.bak");
				ftp.RenameFile("weltera.xml", "weltera.xml.bak", true);
				// The new file is uploaded under its local name and only renamed to weltera.xml
				// afterwards, so the live file is replaced in a separate last step.
				ftp.Upload(strLocalFileName);
			}
			catch (Exception)
			{
				ftp.Close();
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_UPLOAD_FILE;
			}

			try 
			{
				// Moves the uploaded file onto the live name once the upload has finished.
				ftp.RenameFile(strAvaTempFileName, "weltera.xml", true);
			} 
			catch (Exception) 
			{
				// Fallback when the rename fails, for example because weltera.xml still exists.
				// Exceptions from this retry are not caught here; the finally still closes the
				// client before they reach the caller.
				ftp.DeleteFile("weltera.xml");
				ftp.RenameFile(strAvaTempFileName, "weltera.xml", true);
			}
            finally 
            {
                ftp.Close();
                ftp = null;
            }

			return 0;
		}

		public static int SetXMLSettingsOnXBox(string strLocalFileName, string strRemotePath, AvaFTPSettings objSettings)
		{
			return SetXMLSettingsOnXBox(strLocalFileName, strRemotePath, objSettings.Username, objSettings.Password, objSettings.IPAddress, objSettings.Port);
		}

		public static int RebootXBOX(string strUsername, string strPassword, string strIP, int intPort)
		{
			FtpClient ftp;

			try 
			{ 
				// A 10-second timeout, longer than the 3 or 5 seconds of the other calls.
				ftp = new FtpClient(strIP, strUsername, strPassword, 10, intPort);
			} 
			catch (Exception) 
			{ 
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CONNECT;
			}

			try 
			{
				ftp.XBOXAvaReboot();
			} 
			catch (Exception) 
			{
				return FTPExceptionConstants.FTP_EXCEPTION_UNKNOWN_EXCEPTION;
			}
            finally 
            {
                ftp.Close();
                ftp = null;
            }

            return 0;
		}

		public static int SetCurrentShoutcastURL(string[] strShoutCastURL, string strRemotePath, string strIPAddress, string strUsername, string strPassword, int intPort)
		{
			FtpClient ftp;

			try 
			{
				ftp = new FtpClient(strIPAddress, strUsername, strPassword, 3, intPort);
				// Only this helper calls Login explicitly after constructing the client.
				ftp.Login();
			} 
			catch (Exception) 
			{
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CONNECT;
			}

			try 
			{
				// The list goes into the "shoutcast" subfolder of the given remote path.
				ftp.ChangeDir(strRemotePath + "/shoutcast");
			} 
			catch (Exception) 
			{
				ftp.Close();
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CHANGE_DIRS;
			}

			try 
			{
				// Written to "AvaConfig.sc" in the current working directory, replacing any
				// earlier copy. Entries are written back to back with no separator. An empty array
				// gives an empty file, since GetUpperBound(0) is -1 and the loop never runs.
				System.IO.StreamWriter tempFile = new System.IO.StreamWriter("AvaConfig.sc", false);
	
				for (int i = 0 ; i <= strShoutCastURL.GetUpperBound(0) ; i++) 
				{
					tempFile.Write(strShoutCastURL[i]);
				}
				
				tempFile.Close();
			} 
			catch (Exception) 
			{
				ftp.Close();
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CREATE_TEMP_FILE;
			}

			try 
			{
				// Uploads under the same local name, so the remote file is also AvaConfig.sc.
				ftp.Upload("AvaConfig.sc");
			} 
			catch (Exception) 
			{
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_UPLOAD_FILE;
			}
            finally
            {
                ftp.Close();
                ftp = null;
            }

            return 0;
		}

		public static int SetCurrentShoutcastURL(string[] strShoutCastURL, string strRemotePath, AvaFTPSettings objSettings)
		{
			return SetCurrentShoutcastURL(strShoutCastURL, strRemotePath, objSettings.IPAddress, objSettings.Username, objSettings.Password, objSettings.Port);
		}

		public static int GetEEPROMBackup(string strLocalFileName, string strIPAddress, string strUsername, string strPassword, int intPort)
		{
			FtpClient ftp;

			try 
			{
				ftp = new FtpClient(strIPAddress, strUsername, strPassword, 5, intPort);
			}
			catch (Exception)
			{ 
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_CONNECT;
			}

			try 
			{
				// Any download failure is reported with the same code that GetXMLSettingsFromXBox
				// uses for a missing config.
				ftp.Download(EEPROM_REMOTE_PATH, strLocalFileName, true, false);
			} 
			catch (Exception)
			{
				return FTPExceptionConstants.FTP_EXCEPTION_UNABLE_TO_LOCATE_CONFIG;
			}
            finally
            {
                ftp.Close();
                ftp = null;
            }

            return 0;
		}
	}
}
