Option Compare Text

'this is an alternate security class based on the one originally created for ArchiVue
Public Class Security
   Private Shared ReadOnly s_PadChar1 As Char = "W"c
   Private Shared ReadOnly s_PadChar2 As Char = "L"c
   Private Shared ReadOnly s_Cipher As Char() = "REMSCTINZQ".ToCharArray()

   Public Enum AppModeEnum
      DemoMode = 0
      AdminMode = 1
      UserMode = 2
      LicensedMode = 3
      Trial = 4
   End Enum

   Public Enum AppSecurityMode
      DemoOnly = 0
      Activated = 1
   End Enum

   ''' <summary>
   ''' Kind of access a session has; a session starts with none.
   ''' </summary>
   Public Enum UserAccess
      NoAccess = 0
      ReadOnlyAccess = 1
      FullAccess = 2
   End Enum

   ''' <summary>
   ''' Inspectors allowed while the program runs in demo mode.
   ''' </summary>
   Public Const DemoInspectorCount As Integer = 1

   ''' <summary>
   ''' The licence kept in the common options, "product key|activation code"; empty when the
   ''' program was never activated.
   ''' </summary>
   Private Shared Function GetLicense() As String()
      Dim License As String = Options.ProgramOptionsBase.Singleinstance.CommonOptions.SecurityLicense
      Dim Parts() As String = If(License, String.Empty).Split("|"c)
      If Parts.Length <> 2 Then Return New String() {String.Empty, String.Empty}
      Return New String() {Parts(0).Trim.ToUpper, Parts(1).Trim.ToUpper}
   End Function

   Public Shared Function GetMachineID() As String
      Return CStr(BriroZo.Security.GetMachineID())
   End Function

   Public Shared ReadOnly Property LicenseKey() As String
      Get
         Return GetLicense()(0)
      End Get
   End Property

   ''' <summary>
   ''' True only when the stored activation code is the one this machine's ID and the stored
   ''' product key give.
   ''' </summary>
   Public Shared ReadOnly Property IsActivated() As Boolean
      Get
         Dim License() As String = GetLicense()
         If License(0).Length = 0 OrElse License(1).Length = 0 Then Return False
         Return GenerateActivationCode(GetMachineID(), License(0)) = License(1)
      End Get
   End Property

   Public Shared ReadOnly Property SecurityMode() As AppSecurityMode
      Get
         Return If(IsActivated, AppSecurityMode.Activated, AppSecurityMode.DemoOnly)
      End Get
   End Property

   ''' <summary>
   ''' The number of inspectors licensed: digits 10-11 of an activated product key, else the
   ''' demo allowance.
   ''' </summary>
   Public Shared ReadOnly Property InspectorCount() As Integer
      Get
         Dim Count As Integer
         If IsActivated AndAlso LicenseKey.Length >= 11 AndAlso Integer.TryParse(LicenseKey.Substring(9, 2), Count) Then Return Count
         Return DemoInspectorCount
      End Get
   End Property

   ''' <summary>
   ''' The update service cannot be reached from here: no update page is offered (Nothing), and
   ''' when ShowMessageForCurrent is set the user is told the check could not be made.
   ''' </summary>
   Public Shared Function CheckForUpdates(ByVal ShowMessageForCurrent As Boolean) As String
      If ShowMessageForCurrent Then
         MsgBox("The update service could not be reached. Please try again later.", MsgBoxStyle.Information, "Check for Updates")
      End If
      Return Nothing
   End Function

   Private Shared Function ComputeCheckSum(ByVal Sequence As String) As Integer
      If Sequence Is Nothing OrElse Sequence.Length = 0 Then
         Return 0
      End If

      Dim nChecksum As Integer = 0
      Dim nIndex As Integer = 1
      For Each c As Char In Sequence
         If nChecksum = 0 Then
            nChecksum = Convert.ToByte(c) + nIndex
         Else
            nChecksum = nChecksum Xor (Convert.ToByte(c) + nIndex)
         End If
         nIndex += 1
      Next

      Return nChecksum
   End Function

   Private Shared Function ApplyCipher(ByVal Sequence As String) As String
      If Sequence Is Nothing Then
         Return String.Empty
      End If

      Dim sb As New System.Text.StringBuilder()

      For Each c As Char In Sequence
         If Not Char.IsNumber(c) Then Throw New Exception
         sb.Append(s_Cipher(Integer.Parse(c)))
      Next

      Return sb.ToString()
   End Function

   Public Shared Function GenerateActivationCode(ByVal MachineID As String, ByVal ProductKey As String) As String
      If MachineID Is Nothing OrElse MachineID.Length = 0 Then
         Return String.Empty
      End If

      If ProductKey Is Nothing OrElse ProductKey.Length = 0 Then
         Return String.Empty
      End If

      Dim sLicense As String
      Dim nChecksum1 As Integer = ComputeCheckSum(MachineID)
      Dim nChecksum2 As Integer = ComputeCheckSum(ProductKey.ToUpper())

      sLicense = String.Format("{0}{1}{2}", ApplyCipher(CStr(nChecksum1)), s_PadChar1, ApplyCipher(CStr(nChecksum2)))

      Dim nChecksum3 As Integer = ComputeCheckSum(sLicense)

      Return String.Format("{0}{1}{2}", sLicense, s_PadChar2, nChecksum3)
   End Function

End Class
