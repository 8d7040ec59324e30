/*
 * Holds one product's license settings in public, serializable fields, mostly strings; the
 * constructor gives every field a default, with a license required and both upgrade flags off.
 */
using Microsoft.VisualBasic;

namespace gallelin.LicInfo
	{
	[System.Serializable()]
	public class ClassLicenseInfo
		{
		public string ProduktId;
		public string VersionMajor;
		public string VersionMinor;
		public string ProduktData;
		public string ProduktMap;
		public string ProduktSubId;
		public bool LicenseRequired;
		public bool UpgradeLicense;
		public bool UpgradeCount;
		public string ModuleId;
		public string LicenseCount;
		public string LicenseCountMap;
		public string CryptedLicenseKeys;
		public enum enumLicenseModuleId
			{
			/// <summary>
			/// Later members count up by one from zero, so ServiceChecker is 10.
			/// </summary>
			Special = 0,
			ClientOptions,
			EventLogViewer,
			DriveChecker,
			FileChecker,
			ClientService,
			EnterpriseService,
			PingGraphic,
			ContainerInformation,
			ThemesSelect,
			ServiceChecker,
			}

		public enum enumLicenseProductSubId
			{
			/// <summary>
			/// With no explicit values, pgModule is 0 through pgEnterprise 3.
			/// </summary>
			pgModule,
			pgHome,
			pgProfessional,
			pgEnterprise
			}

		public ClassLicenseInfo ()
			{
			ProduktId = "0";
			VersionMajor = "0";
			VersionMinor = "0";
			ProduktData = "";
			// Strings.StrDup repeats the character, giving 64 '0' characters.
			ProduktMap = Strings.StrDup (64, "0");
			ProduktSubId = "0";
			LicenseRequired = true;
			UpgradeLicense = false;
			UpgradeCount = false;
			ModuleId = "0";
			LicenseCount = "0";
			// Likewise 64 ';' characters with nothing between them.
			LicenseCountMap = Strings.StrDup (64, ";");
			CryptedLicenseKeys = "";
			}
		}
}
