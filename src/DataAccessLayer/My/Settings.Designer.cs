#pragma warning disable 1591

namespace DataAccessLayer.My {
	using System.ComponentModel;
	using System.Configuration;
	using System.Diagnostics;
	
	
	[EditorBrowsable(EditorBrowsableState.Advanced)]
	[global::System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")]
	internal sealed class MySettings : ApplicationSettingsBase {
		
		private static MySettings defaultInstance = ((MySettings)(SettingsBase.Synchronized(new MySettings())));
		
		[DebuggerNonUserCode]
		public MySettings() {
		}
		
		public static MySettings Default {
			get {
				return defaultInstance;
			}
		}
		
		[ApplicationScopedSetting]
		[DebuggerNonUserCode]
		[DefaultSettingValue("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Database\\StudentsReg.mdb;Persist Security Info=True")]
		[SpecialSetting(SpecialSetting.ConnectionString)]
		public string DataConnection {
			get {
				return ((string)(this["DataConnection"]));
			}
		}
	}
	
	internal static class MySettingsProperty {
		
		internal static MySettings Settings {
			get {
				return MySettings.Default;
			}
		}
	}
}
#pragma warning restore 1591
