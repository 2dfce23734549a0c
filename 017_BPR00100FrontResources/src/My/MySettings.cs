namespace BPR00100FrontResources.My {
    /// <summary>The part's settings (none), for My.Settings of MySettingsProperty.</summary>
    internal sealed class MySettings : global::System.Configuration.ApplicationSettingsBase {
        internal static MySettings Default { get; } = (MySettings)Synchronized(new MySettings());
    }
}
