/*
 * Stores the database connection details as per-user settings, each a string, including the port.
 */
using System.Configuration;

namespace Meteo.Properties
{
    /// <summary>
    /// The user's database connection; the defaults reach the PostgreSQL server on this machine
    /// as set up in the README.
    /// </summary>
    public sealed class DB : ApplicationSettingsBase
    {
        /// <summary>
        /// One synchronized instance is shared, so every reader sees the same values until Save or
        /// Reload.
        /// </summary>
        public static DB Default { get; } = (DB)Synchronized(new DB());

        [UserScopedSetting, DefaultSettingValue("localhost")]
        public string IPadress { get => (string)this[nameof(IPadress)]; set => this[nameof(IPadress)] = value; }

        [UserScopedSetting, DefaultSettingValue("meteo")]
        public string password { get => (string)this[nameof(password)]; set => this[nameof(password)] = value; }

        [UserScopedSetting, DefaultSettingValue("5432")]
        public string port { get => (string)this[nameof(port)]; set => this[nameof(port)] = value; }

        [UserScopedSetting, DefaultSettingValue("meteo")]
        public string database { get => (string)this[nameof(database)]; set => this[nameof(database)] = value; }

        [UserScopedSetting, DefaultSettingValue("meteo")]
        public string login { get => (string)this[nameof(login)]; set => this[nameof(login)] = value; }
    }
}
