// The screens' settings.
using System.Configuration;

namespace Fundraising.Properties
{
    internal sealed class Settings : ApplicationSettingsBase
    {
        /// <summary>
        /// Synchronized wraps the one shared instance so that reads and writes of its settings are
        /// thread-safe.
        /// </summary>
        public static Settings Default { get; } = (Settings)Synchronized(new Settings());

        [ApplicationScopedSetting, DefaultSettingValue("Fundraising Organizer")]
        public string ApplicationName => (string)this["ApplicationName"];

        /// <summary>The encrypted registration that Registration reads and saves.</summary>
        [UserScopedSetting, DefaultSettingValue("")]
        public string Setup
        {
            // Setup is user-scoped, so a value set here is kept for the current user only once
            // Save is called.
            get { return (string)this["Setup"]; }
            set { this["Setup"] = value; }
        }
    }
}
