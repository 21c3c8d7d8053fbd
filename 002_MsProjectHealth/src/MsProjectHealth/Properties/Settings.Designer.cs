namespace MsProjectHealth.Properties
{
    /// <summary>
    /// The gauge's user settings: its window position, refresh interval, chosen project,
    /// first-run flag and its own Project Server login.
    /// </summary>
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase
    {
        private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));

        public static Settings Default
        {
            get { return defaultInstance; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("0")]
        public double PosLeft
        {
            get { return ((double)(this["PosLeft"])); }
            set { this["PosLeft"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("0")]
        public double PosTop
        {
            get { return ((double)(this["PosTop"])); }
            set { this["PosTop"] = value; }
        }

        /// <summary>Seconds between two refreshes.</summary>
        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("60")]
        public int Refresh
        {
            get { return ((int)(this["Refresh"])); }
            set { this["Refresh"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("")]
        public string SelectedGuid
        {
            get { return ((string)(this["SelectedGuid"])); }
            set { this["SelectedGuid"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("False")]
        public bool IsSetUp
        {
            get { return ((bool)(this["IsSetUp"])); }
            set { this["IsSetUp"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("http://localhost:8680/pwa/")]
        public string ProjectURL
        {
            get { return ((string)(this["ProjectURL"])); }
            set { this["ProjectURL"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("anna")]
        public string ProjectUserName
        {
            get { return ((string)(this["ProjectUserName"])); }
            set { this["ProjectUserName"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("secret")]
        public string ProjectPassword
        {
            get { return ((string)(this["ProjectPassword"])); }
            set { this["ProjectPassword"] = value; }
        }

        /// <summary>True: Windows login; false: Forms login with user and password.</summary>
        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("False")]
        public bool ProjectTrusted
        {
            get { return ((bool)(this["ProjectTrusted"])); }
            set { this["ProjectTrusted"] = value; }
        }
    }
}
