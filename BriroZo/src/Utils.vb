' The old top-level class Utils clashed with the namespace BriroZo.Utils: its members now stand in
' that namespace (a module's members are named through it: BriroZo.Utils.IsDesignTime), the
' design-time test is Utils.Development's and MakeStringArray is Utils.Text's.
Namespace Utils
Public Module UtilsModule

	Public Function IsDesignTime() As Boolean
		Return Development.IsDesignTime()
	End Function

	Public Function IsRunTime() As Boolean
		Return Not (IsDesignTime())
	End Function

	''' <summary>
	'''  Duplicates logic of Visual Basic compiler to enforce
	'''  single-instance applications.  Uses the &quot;hidden&quot;
	''' <b>_&lt;<i>ProductName</i>&gt;</b>
	''' mutex.  This ensures compatibility between single-instance
	''' applications written in C# and VB .NET.
	''' </summary>
	''' <returns>Mutex if this instance is the only instance, otherwise <b>Nothing</b></returns>
	Public Function GetSingleInstanceMutex() As System.Threading.Mutex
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
End Module
End Namespace
