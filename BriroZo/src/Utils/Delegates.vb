' Delegate signature for a method that sets a connection string on application settings.
Imports System.Configuration

Namespace Utils
    Public Delegate Sub AssignConnectionStringDelegate(ByVal MySettings As ApplicationSettingsBase)
End Namespace
