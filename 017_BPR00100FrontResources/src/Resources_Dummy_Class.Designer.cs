namespace BPR00100FrontResources {
    
    
    public class Resources_Dummy_Class {
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public Resources_Dummy_Class() {
        }
    }
}
