/*
 * Holds registration and license state in static fields, which are loaded from and written back to
 * the Setup application setting as one encrypted, semicolon-separated string.
 * RegistrationFromSettings decrypts and parses that string, and on any failure falls back to
 * unregistered defaults and persists them. GenerateRegister turns the stored date into remaining
 * trial days, and RegisterCondition reads that count. Setting LicenseType rewrites every feature
 * flag to that tier's preset, while the other setters change only memory until SaveProperties
 * runs.
 */
using System;
using System.Globalization;

namespace Fundraising
{
	public static class Registration
	{
		private const int trialDays = 15;

		private static RegsitrationType registrationType;
		private static LicenseType licenseType;
		/// <summary>
		/// Day counter read by RegisterCondition: 0 means not registered, -1 means registered, and
		/// 1 to 15 means days left in the trial.
		/// </summary>
		private static int register = trialDays;
		private static string registerName = "NOT REGISTERED";
		private static DateTime date;
		private static string key;
		
		private static bool hebrew;
		private static bool pledges;
		private static bool recurringPledges;
		private static bool importPledges;
		private static bool importPayments;
		private static bool accounts;
		private static bool solicitors;
		private static bool campaigns;
		private static bool organizations;
		private static bool listDonors;
		private static bool donorDuplicates;
		private static bool batches;

		/// <summary>
		/// Only "NotRegistered" maps to NotRegistered; every other string, including
		/// "TrialVersion", gives Registered.
		/// </summary>
		private static RegsitrationType GetRegistrationType(string type)
		{
			switch (type)
			{
				case "NotRegistered":
					return RegsitrationType.NotRegistered;

				case "TrialVersion":
					return RegsitrationType.Registered;

				default:
					return RegsitrationType.Registered;
			}
		}

		/// <summary>
		/// Any string other than "Personal" or "SmallBusiness" yields Enterprise.
		/// </summary>
		private static LicenseType GetLicenseType(string type)
		{
			switch (type)
			{
				case "Personal":
					return LicenseType.Personal;

				case "SmallBusiness":
					return LicenseType.SmallBusiness;

				default:
					return LicenseType.Enterprise;
			}
		}

		/// <summary>
		/// Field order must match SaveProperties exactly: index 0 is the type, 1 the license, 2 the
		/// counter, 3 the name, 4 the date, 5 to 16 the twelve flags and 17 the key. The trailing
		/// semicolon written by SaveProperties adds an empty nineteenth entry, which is ignored. A
		/// decrypt error, a parse error or fewer than 18 fields lands in the catch block.
		/// </summary>
		public static bool RegistrationFromSettings()
		{
			string decryptString;
			string[] settings;

			try
			{
                decryptString = EncryptDecrypt.Decrypt(Properties.Settings.Default.Setup, "SETTINGS_PASSPHRASE", "Text", "MD5", 1, "SETTINGS_SALT_VALUE", 256);
				settings = decryptString.Split(';');

				registrationType = GetRegistrationType(settings[0]);
				licenseType = GetLicenseType(settings[1]);
				// The counter and the date are parsed with the current culture, matching how
				// SaveProperties formats them, so a settings string written under another culture
				// can fail here.
				register = int.Parse(settings[2], CultureInfo.CurrentCulture);
				registerName = settings[3];
				date = DateTime.Parse(settings[4], DateTimeFormatInfo.CurrentInfo);
				hebrew = bool.Parse(settings[5]);
				pledges = bool.Parse(settings[6]);
				recurringPledges = bool.Parse(settings[7]);
				importPledges = bool.Parse(settings[8]);
				importPayments = bool.Parse(settings[9]);
				accounts = bool.Parse(settings[10]);
				solicitors = bool.Parse(settings[11]);
				campaigns = bool.Parse(settings[12]);
				organizations= bool.Parse(settings[13]);
				listDonors = bool.Parse(settings[14]);
				donorDuplicates = bool.Parse(settings[15]);
				batches = bool.Parse(settings[16]);
				key = settings[17];

				return true;
			}

			catch
			{
				registrationType = RegsitrationType.NotRegistered;
				licenseType = LicenseType.Personal;
				register = 15;
				registerName = "NOT REGISTERED";
				date = DateTime.Now;

				hebrew = false;
				pledges = false;
				recurringPledges = false;
				importPledges = false;
				importPayments = false;
				accounts = false;
				solicitors = false;
				campaigns = false;
				organizations = false;
				listDonors = false;
				donorDuplicates = false;
				batches = false;
				key = "";
				SaveProperties();

				return false;
			}
		}

		/// <summary>
		/// Writes every field in the fixed order that RegistrationFromSettings reads. The date uses
		/// the default DateTime formatting of the current culture.
		/// </summary>
		public static void SaveProperties()
		{
			string userProperties;

			userProperties = registrationType.ToString() + ";" +
							 licenseType.ToString() + ";" +
							 register.ToString() + ";" +
							 registerName + ";" +
							 date + ";" +
							 hebrew.ToString() + ";" +
							 pledges.ToString() + ";" +
							 recurringPledges.ToString() + ";" +
							 importPledges.ToString() + ";" +
							 importPayments.ToString() + ";" +
							 accounts.ToString() + ";" +
							 solicitors.ToString() + ";" +
							 campaigns.ToString() + ";" +
							 organizations.ToString() + ";" +
							 listDonors.ToString() + ";" +
							 donorDuplicates.ToString() + ";" +
							 batches.ToString() + ";" +
							 key + ";";

            userProperties = EncryptDecrypt.Encrypt(userProperties, "SETTINGS_PASSPHRASE", "Text", "MD5", 1, "SETTINGS_SALT_VALUE", 256);

            Properties.Settings.Default.Setup = userProperties;
            Properties.Settings.Default.Save();
		}

		/// <summary>
		/// Example: a date 4 days ago gives 15 - 4 = 11 days left, and a date 20 days ago gives -5,
		/// which is clamped to 0. The result is saved immediately.
		/// </summary>
		public static void GenerateRegister()
		{
			TimeSpan diff;

			diff = DateTime.Now.Subtract(date);
			register = trialDays - diff.Days;

            if (register < 0)
            {
                register = 0;
            }

            SaveProperties();
		}

		/// <summary>
		/// A Personal license passes every check. Otherwise NotRegistered asks whether the counter
		/// is 0, Registered asks whether it is -1, and any other value asks whether the trial days
		/// 1 to 15 remain.
		/// </summary>
		public static bool RegisterCondition(RegsitrationType check)
		{
			// no registration for personal
			if (licenseType == LicenseType.Personal)
				return true;

			switch (check)
			{
				case RegsitrationType.NotRegistered:
					return (register == 0);

				case RegsitrationType.Registered:
					return (register == -1);

				default:
					{
						if (register > 0 && register <= trialDays)
							return true;
						else
							return false;
					}
			}
		}

		/// <summary>
		/// Overwrites all twelve feature flags with the preset for the current tier and persists
		/// them, so flags set individually before a license change are lost.
		/// </summary>
		private static void SetLicense()
		{
			switch (licenseType)
			{
				case LicenseType.Personal:
					hebrew = true;
					pledges = false;
					recurringPledges = false;
					importPledges = false;
					importPayments = false;
					accounts = false;
					solicitors = false;
					campaigns = false;
					organizations = false;
					listDonors = false;
					donorDuplicates = false;
					batches = false;
					SaveProperties();
					break;

				case LicenseType.SmallBusiness:
					hebrew = true;
					pledges = true;
					recurringPledges = false;
					importPledges = false;
					importPayments = false;
					accounts = true;
					solicitors = false;
					campaigns = true;
					organizations = false;
					listDonors = false;
					donorDuplicates = true;
					batches = false;
					SaveProperties();
					break;

				case LicenseType.Enterprise:
					hebrew = true;
					pledges = true;
					recurringPledges = true;
					importPledges = true;
					importPayments = true;
					accounts = true;
					solicitors = true;
					campaigns = true;
					organizations = true;
					listDonors = true;
					donorDuplicates = true;
					batches = true;
					SaveProperties();
					break;
			}

			SaveProperties();
		}

		public static int Register
		{
			get { return register; }
			set { register = value; }
		}

		public static string RegisterName
		{
			get { return registerName; }
			set { registerName = value; }
		}

		public static DateTime Date
		{
			get { return date; }
			set { date = value; }
		}

		public static RegsitrationType RegistrationType
		{
			get { return registrationType; }
			set { registrationType = value; }
		}

		public static LicenseType LicenseType
		{
			get { return licenseType; }
			// Setting this property also applies the tier preset through SetLicense and saves it,
			// so it must be set before any individual flag overrides.
			set { licenseType = value; SetLicense(); }
		}

		public static bool Hebrew
		{
			get { return hebrew; }
			set { hebrew = value; }
		}

		public static bool Pledges
		{
			get { return pledges; }
			set { pledges = value; }
		}

		public static bool RecurringPledges
		{
			get { return recurringPledges; }
			set { recurringPledges = value; }
		}

		public static bool ImportPledges
		{
			get { return importPledges; }
			set { importPledges = value; }
		}

		public static bool ImportPayments
		{
			get { return importPayments; }
			set { importPayments = value; }
		}

		public static bool Accounts
		{
			get { return accounts; }
			set { accounts = value; }
		}

		public static bool Solicitors
		{
			get { return solicitors; }
			set { solicitors = value; }
		}

		public static bool Campaigns
		{
			get { return campaigns; }
			set { campaigns = value; }
		}

		public static bool Organizations
		{
			get { return organizations; }
			set { organizations = value; }
		}

		public static bool ListDonors
		{
			get { return listDonors; }
			set { listDonors = value; }
		}

		public static bool DonorDuplicates
		{
			get { return donorDuplicates; }
			set { donorDuplicates = value; }
		}

		public static bool Batches
		{
			get { return batches; }
			set { batches = value; }
		}

		public static string Key
		{
			get { return key; }
			set { key = value; }
		}

		/// <summary>
		/// Read-only: the trial length is a compile-time constant of 15 days.
		/// </summary>
		public static int TrialDays
		{
			get { return trialDays; }
		}
	}
}
