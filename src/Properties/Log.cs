using System;
using System.Configuration;

namespace Meteo.Properties
{
    /// <summary>
    /// The user's log settings: where logs go, how files are split ('T' by time, 'S' by size
    /// in kbytes, 'D' not at all), file-only ("GVL") or file and database ("Both") logging.
    /// </summary>
    public sealed class Log : ApplicationSettingsBase
    {
        public static Log Default { get; } = (Log)Synchronized(new Log());

        [UserScopedSetting, DefaultSettingValue("./")]
        public string LogLoc { get => (string)this[nameof(LogLoc)]; set => this[nameof(LogLoc)] = value; }

        [UserScopedSetting, DefaultSettingValue("1024")]
        public double FileSize { get => (double)this[nameof(FileSize)]; set => this[nameof(FileSize)] = value; }

        [UserScopedSetting, DefaultSettingValue("00:00:00")]
        public TimeSpan FileTime { get => (TimeSpan)this[nameof(FileTime)]; set => this[nameof(FileTime)] = value; }

        [UserScopedSetting, DefaultSettingValue("D")]
        public char SizeTime { get => (char)this[nameof(SizeTime)]; set => this[nameof(SizeTime)] = value; }

        [UserScopedSetting, DefaultSettingValue("GVL")]
        public string logType { get => (string)this[nameof(logType)]; set => this[nameof(logType)] = value; }

        [UserScopedSetting, DefaultSettingValue("")]
        public string currentProjectFolder { get => (string)this[nameof(currentProjectFolder)]; set => this[nameof(currentProjectFolder)] = value; }
    }
}
