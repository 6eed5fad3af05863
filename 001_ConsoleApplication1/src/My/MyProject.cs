/*
 * Exposes shared entry points for the My namespace. MyProject.Computer hands back one MyComputer
 * built when the class initializes. MySettingsProperty.Settings forwards to MySettings.Default, so
 * every caller sees the same settings object.
 */
namespace ConsoleApplication1.My {
    
    [global::Microsoft.VisualBasic.HideModuleNameAttribute()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "8.0.0.0")]
    internal static class MyProject {
        
        /// <summary>
        /// Created once when the type initializes, so every Computer read returns this same
        /// instance.
        /// </summary>
        private static readonly MyComputer computer = new MyComputer();
        
        internal static MyComputer Computer {
            get {
                return computer;
            }
        }
    }
    
    [global::Microsoft.VisualBasic.HideModuleNameAttribute()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0")]
    internal static class MySettingsProperty {
        
        internal static MySettings Settings {
            get {
                return MySettings.Default;
            }
        }
    }
}
