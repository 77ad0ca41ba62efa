/*
 * Runs a file of semicolon-separated statements against SQL Server when a "LocalDB" file sits
 * beside the executable. Main checks both, builds the helper from decrypted settings, executes
 * each piece and then closes the connection. IsOfflineCapable must run before InitializeDBHelper
 * because it loads the settings the helper decrypts.
 */
using System;
using WIC.Common;
using System.IO;
using DRALENIA.BPDS.DataAccess.SQLServer;
using DRALENIA.BPDS.Security;

namespace SchemaUpdateProcessor
{
	internal static class SchemaUpdateProcessor
	{
		#region "Private Fields"

		static SessionSettings mSettings;
		static SQLServerHelper mDBHelper;

		#endregion
		#region "Main"
		[STAThread]
		public static void Main(string[] args)
		{
			if (args.Length == 1) {

				// The && order means IsOfflineCapable, which loads mSettings, runs only once the
				// file exists.
				if (File.Exists(args[0]) && IsOfflineCapable()) {
					InitializeDBHelper();
					StreamReader file = File.OpenText(args[0]);
					string DDLStatements = file.ReadToEnd();
					file.Close();
					// Every piece is executed, including text after the last semicolon, so "A;B;"
					// gives three calls, the last with an empty string.
					string[] arrDdlStatements = DDLStatements.Split(';');
					string DDLs = "";
					int i = 0;
					for (i = 0; i <= arrDdlStatements.Length - 1; i++) {
						DDLs = arrDdlStatements[i];
						ProcessDDLStatement(DDLs);
					}
					// The connection stays open while the helper reports a transaction in
					// progress.
					if (!mDBHelper.inTransaction) {
						if (mDBHelper.DatabaseConnection.State == System.Data.ConnectionState.Open) {
							mDBHelper.DatabaseConnection.Close();
						}
					}
				} else {
					Logger.Write("File to be processed does not exist! - " + args[0]);
				}

			}


		}

		public static void ProcessDDLStatement(string DDLStatement)
		{
			try {
				mDBHelper.ExecuteNonQuery(DDLStatement);
			} catch (Exception ex) {
				Logger.Write("Execution of statement failed - " + DDLStatement);
				Logger.Write(ex.ToString());
			}
		}
		public static void InitializeDBHelper()
		{
			// The helper is built only once per process.
			if (mDBHelper == null) {

				CryptographicProvider cryptographyManager = new CryptographicProvider();
				string key1 = "";
				string key2 = "";
				Utilities.GetParts(ref key1, ref key2);
				mDBHelper = new SQLServerHelper(cryptographyManager.Decrypt(mSettings.T1, key1, key2), "SYSTEM", cryptographyManager.Decrypt(mSettings.T2, key1, key2), cryptographyManager.Decrypt(mSettings.T3, key1, key2), cryptographyManager.Decrypt(mSettings.T4, key1, key2));
				mDBHelper.ExecutionTimeOut = 180;

			}
		}

		public static bool IsOfflineCapable()
		{
			mSettings = SessionSettings.Load();

			if (System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location), "LocalDB"))) {
				return true;
			} else {
				return false;
			}

		}
		#endregion
	}
}
