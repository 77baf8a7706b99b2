Public Class Utils
	Private Sub New()
	End Sub

	Public Shared Function IsDesignTime() As Boolean
		' Static locals run once, so the executable name is read and lowercased only on the
		' first call.
		Static fi As New IO.FileInfo(Application.ExecutablePath)
		Static ret As Boolean = (fi.Name.ToLower() = "devenv.exe")
		Return ret
	End Function

	Public Shared Function IsRunTime() As Boolean
		Return Not (IsDesignTime())
	End Function

	Public Shared Function MakeStringArray(ByVal ParamArray Values() As String) As String()
		Return Values
	End Function

	''' <summary>
	'''  Duplicates logic of Visual Basic compiler to enforce
	'''  single-instance applications.  Uses the &quot;hidden&quot;
	''' <b>_&lt;<i>ProductName</i>&gt;</b>
	''' mutex.  This ensures compatibility between single-instance
	''' applications written in C# and VB .NET.
	''' </summary>
	''' <returns>Mutex if this instance is the only instance, otherwise <b>Nothing</b></returns>
	Public Shared Function GetSingleInstanceMutex() As System.Threading.Mutex
		Dim Created As Boolean

		' The name is "_" plus the entry assembly name: an assembly named Editor gives
		' "_Editor".
		Dim strMutexName As String = "_" & System.Reflection.Assembly.GetEntryAssembly().GetName(False).Name
		Dim mtx As New System.Threading.Mutex(True, strMutexName, Created)

		' Created is False when another process already holds the name. The caller owns the
		' returned mutex and must keep it for the application's lifetime.
		If (Created) Then
			Return mtx
		Else
			mtx.Close()
			Return Nothing
		End If
	End Function
End Class
