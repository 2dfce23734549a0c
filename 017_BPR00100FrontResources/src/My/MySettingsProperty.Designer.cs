namespace BPR00100FrontResources.My {
    [global::Microsoft.VisualBasic.HideModuleNameAttribute()]
    [global::Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    internal sealed class MySettingsProperty {
        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")]
        internal static global::BPR00100FrontResources.My.MySettings Settings {
            get {
                return global::BPR00100FrontResources.My.MySettings.Default;
            }
        }
    }
}
