' Plays a sound file through the Windows PlaySound API, first stopping any sound already playing
' and then starting the new one, either blocking or in the background.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

Public Class Multimedia
	Private Declare Auto Function PlaySound Lib "winmm.dll" Alias "PlaySound" (ByVal name As String, ByVal hmod As Integer, ByVal flags As Integer) As Integer
	Private Const SND_SYNC As Integer = 0
	Private Const SND_ASYNC As Integer = 1
	Private Const SND_FILENAME As Integer = 131072
	Private Const SND_RESOURCE As Integer = 262148
	Private Const SND_NOSTOP As Integer = 16
	Private Const SND_NOWAIT As Integer = 8192
	Private Const SND_PURGE As Integer = 64
	Private Const SND_NODEFAULT As Integer = 2

	Public Shared Sub PlaySoundFile(ByVal filename As String, Optional ByVal Asynchronous As Boolean = False)
		' A null name with SND_PURGE stops sounds already playing, so the new sound does not
		' overlap an earlier asynchronous one.
		PlaySound(Nothing, 0, SND_PURGE)
		' SND_NODEFAULT stops Windows from playing its default sound when the file cannot be
		' found; without SND_ASYNC the call waits until the sound ends.
		PlaySound(filename, 0, SND_FILENAME Or CInt(IIf(Asynchronous, SND_ASYNC, SND_SYNC)) Or SND_NODEFAULT)
	End Sub
End Class
