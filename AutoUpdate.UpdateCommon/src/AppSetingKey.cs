/*
 * Reads and writes appSettings entries of the running executable's .config file through
 * ConfigurationManager; writes open the exe configuration, add or overwrite the key, save it and
 * then refresh the cached section.
 */
using System.Configuration;

namespace AutoUpdate.UpdateCommon
{
    /// <summary>
    /// 读写程序配置文件（.config）的 appSettings
    /// </summary>
    public static class AppSetingKey
    {
        public static string GetConfigValue(string key)
        {
            // Returns null when the key is absent.
            return ConfigurationManager.AppSettings[key];
        }

        public static void UpdateConfigValue(string key, string value)
        {
            Configuration config = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None);
            if (config.AppSettings.Settings[key] == null)
                config.AppSettings.Settings.Add(key, value);
            else
                config.AppSettings.Settings[key].Value = value;
            config.Save(ConfigurationSaveMode.Modified);
            // Without this refresh, GetConfigValue would keep returning the value cached before
            // the save.
            ConfigurationManager.RefreshSection("appSettings");
        }

        /// <summary>
        /// Behaves the same as UpdateConfigValue, so an existing key is overwritten rather than
        /// kept.
        /// </summary>
        public static void AddConfigKey(string key, string value)
        {
            UpdateConfigValue(key, value);
        }
    }
}
