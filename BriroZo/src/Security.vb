' Produces a per-user numeric ID kept in hex under the current user's registry, generating and
' storing it from random digits when no value is stored yet. GetMachineID reads the stored value
' or calls GenerateCode, which seeds the shared generator that GetDiscreteInt draws from, so
' GenerateCode must run before any GetDiscreteInt call.
Option Explicit On
Option Strict On

Imports Microsoft.Win32
Imports System.Globalization
Imports System.Text

Public Class Security
    Private Sub New()
    End Sub

    Const c_REG_GEN_ROOT As String = "SOFTWARE\ADHD"
    Const c_REG_MACHINE_ID As String = "MID"
    Const c_HEX_FORMAT As String = "{0:X}"
    Const c_RAND_NUM_MIN As Integer = 0
    Const c_RAND_NUM_MAX As Integer = 9
    Const c_RAND_NUM_LEN As Integer = 8
    Private Shared s_Generator As Random

    ''' <summary>
    ''' Redraws until the result differs from exclude; Random.Next never returns max, so with min 0
    ''' and max 9 the digits run from 0 to 8.
    ''' </summary>
    Private Shared Function GetDiscreteInt(ByVal min As Integer, ByVal max As Integer, ByVal exclude As Integer) As Integer
        Dim Test As Integer = s_Generator.Next(min, max)
        While (exclude = Test)
            Test = s_Generator.Next(min, max)
        End While
        Return (Test)
    End Function

    Public Shared Function GenerateCode(ByVal min As Integer, ByVal max As Integer, ByVal codeLength As Integer) As Integer
        s_Generator = New Random()
        Dim iLast As Integer = 0
        Dim iCurr As Integer
        Dim sbCode As New StringBuilder()

        ' The loop runs codeLength + 1 times, so a length of 8 gives nine digits; iLast starts at
        ' 0, so the first digit is never 0 and adjacent digits always differ.
        For i As Integer = 0 To codeLength
            iCurr = GetDiscreteInt(min, max, iLast)
            sbCode.Append(iCurr)
            iLast = iCurr
        Next

        ' With the defaults, nine digits of at most 8 stay below Integer.MaxValue, so this parse
        ' fits.
        Return (Integer.Parse(sbCode.ToString()))
    End Function

    Public Shared Function GetMachineID() As Integer
        ' CreateSubKey opens the key or creates it if absent, and the returned key is writable for
        ' the SetValue below.
        Dim hkResult As RegistryKey = Registry.CurrentUser.CreateSubKey(c_REG_GEN_ROOT)
        Dim strMID As String = CStr(hkResult.GetValue(c_REG_MACHINE_ID))

        If (strMID IsNot Nothing AndAlso strMID.Length > 0) Then
            Dim MID As Integer
            Try
                ' The value is stored as hex, so 255 is written as FF; text that does not parse
                ' returns 0 instead of raising.
                MID = Integer.Parse(strMID, NumberStyles.HexNumber)
            Catch
                Return (0)
            End Try

            Return (MID)
        Else
            Dim MID As Integer = GenerateCode(c_RAND_NUM_MIN, c_RAND_NUM_MAX, c_RAND_NUM_LEN)

            ' Storing the new ID makes later calls read it back instead of generating another.
            hkResult.SetValue(c_REG_MACHINE_ID, String.Format(c_HEX_FORMAT, MID))

            Return (MID)
        End If
    End Function
End Class
