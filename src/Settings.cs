using Plugin.Settings.Abstractions;
using Plugin.Settings;
using System;

namespace MyShop
{
    /// <summary>
    /// This is the Settings static class that can be used in your Core solution or in any
    /// of your client applications. All settings are laid out the same exact way with getters
    /// and setters. 
    /// </summary>
    public static class Settings
    {
        public enum brandname
        {
            Maritime,
            DraviTia,
            Voyage
        }
        /// <summary>
        /// Always reports Maritime, so the DraviTia branches in the view models run only if this
        /// getter changes.
        /// </summary>
        public static brandname Brand
        {
            get { return brandname.Maritime; }
        }

        private static ISettings AppSettings
        {
            get { return CrossSettings.Current; }
        }

        #region Setting Constants
        private const string NeedSyncFeedbackKey = "need_sync_feedback";
        private const string LastSyncKey = "last_sync";
        #endregion


        /// <summary>
        /// Computed once when the class is first used, not on each read, so it stays 30 days before
        /// that moment.
        /// </summary>
        private static readonly DateTime LastSyncDefault = DateTime.Now.AddDays(-30);

    }
}
