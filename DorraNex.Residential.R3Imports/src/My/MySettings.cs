namespace DorraNex.Residential.R3Imports
{
	/// <summary>
	/// The part's settings class, reached through My.MySettingsProperty.Settings; one shared,
	/// synchronized instance.
	/// </summary>
	[global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
	internal sealed partial class MySettings : global::System.Configuration.ApplicationSettingsBase
	{
		private static MySettings defaultInstance = ((MySettings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new MySettings())));

		public static MySettings Default {
			get {
				return defaultInstance;
			}
		}
	}
}
