/*
 * Exposes the application's settings through a static Settings property, which returns
 * MySettings.Default every time it is read.
 */
namespace DorraNex.Residential.R3Imports.My
{

	[global::System.Runtime.CompilerServices.CompilerGeneratedAttribute(), global::System.Diagnostics.DebuggerNonUserCodeAttribute(), global::Microsoft.VisualBasic.HideModuleName(), global::Microsoft.VisualBasic.CompilerServices.StandardModule()]
	internal sealed class MySettingsProperty
	{
		[global::System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")]
		internal static global::DorraNex.Residential.R3Imports.MySettings Settings {
			get {
				// Nothing is cached here, so each access goes back to MySettings.Default.
				return global::DorraNex.Residential.R3Imports.MySettings.Default;
			}
		}
	}
}
