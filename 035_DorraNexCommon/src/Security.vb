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
   End Enum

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
