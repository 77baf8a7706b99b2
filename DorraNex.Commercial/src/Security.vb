Option Compare Text
Imports DorraNex.Common
Imports System.IO
Imports IO = System.IO

Public Class Security
    Const c_PADCHAR As Char = "|"c
    Const c_CHK_FORMAT As String = "{0}O{1}"
    Const c_DAT_FORMAT As String = "{1}{0}{2}{0}{3}"

    Private Shared ReadOnly LicenseFilePath As String = AppInfo.Dirs.SettingsDir.FullName
    Private Shared ReadOnly LicenseFileFullName As String = Path.Combine(LicenseFilePath, "DorraNex.Commercial.licx")
    Private Shared ReadOnly OldLicenseFileFullName As String = Path.Combine(LicenseFilePath, "DorraNex.C4.licx")

    Public Shared Sub RecordActivation(ByVal ProductCode As String, ByVal ActivationCode As String)
        Dim CheckSum As Int32 = Security.ComputeCheckSum(String.Format(c_CHK_FORMAT, ActivationCode.ToUpper, ProductCode.ToUpper))
        BriroZo.IO.WriteTextFileContents(LicenseFileFullName, String.Format(c_DAT_FORMAT, c_PADCHAR, ProductCode.ToUpper, ActivationCode.ToUpper, CheckSum))
        ParseLicenseFile()
    End Sub

    Private Shared s_ProductKey As String
    Private Shared s_LicenseCount As Integer
    Private Shared LicenseFile As IO.FileInfo

    Private Shared Sub ParseLicenseFile()
        Dim Code As String
        Dim OriginalLicenseCount As Integer
        Dim License() As String
        Dim Key As String
        Dim LicenseFileInfo As IO.FileInfo
        Dim CheckSum As Integer

        Try
            LicenseFileInfo = New IO.FileInfo(LicenseFileFullName)
            If Not LicenseFileInfo.Exists Then
                LicenseFileInfo = New IO.FileInfo(OldLicenseFileFullName)
                If LicenseFileInfo.Exists Then LicenseFileInfo.MoveTo(LicenseFileFullName)
            End If

            If Not LicenseFileInfo.Exists Then
                s_ProductKey = String.Empty
                s_LicenseCount = 0
                Exit Sub
            End If

            License = BriroZo.IO.ReadTextFileContents(LicenseFileFullName).Split(c_PADCHAR)
            If License.GetLength(0) <> 3 Then
                s_ProductKey = String.Empty
                s_LicenseCount = 0
                Exit Sub
            End If
            Key = License(0).Trim
            Code = License(1).Trim
            OriginalLicenseCount = Integer.Parse(Key.Substring(9, 2))
            CheckSum = Int32.Parse(License(2).Trim)

            s_ProductKey = CType(IIf(IsAltered(Key, Code, CheckSum), String.Empty, Key), String)
            Dim MachineId As Int32 = BriroZo.Security.GetMachineID
            Dim IsValidActivation As Boolean = Not IsAltered(Key, Code, CheckSum) AndAlso Common.Security.GenerateActivationCode(MachineId.ToString, Key).Equals(Code)
            s_LicenseCount = CType(IIf(IsValidActivation, OriginalLicenseCount, 0), Integer)

        Catch
        End Try
    End Sub

    Private Shared Function ComputeCheckSum(ByVal Sequence As String) As Integer
        Dim c As Char
        Dim KeyChar As Integer = 1

        Dim CheckSum As Integer

        If Sequence Is Nothing OrElse Sequence.Length = 0 Then Return CheckSum
        For Each c In Sequence
            If CheckSum = 0 Then
                CheckSum = Convert.ToByte(c) + KeyChar
            Else
                CheckSum = CheckSum Xor (Convert.ToByte(c) + KeyChar)
            End If
            KeyChar += 1
        Next
        Return CheckSum
    End Function

    Private Shared Function IsAltered(ByVal Key As String, ByVal Code As String, ByVal Sum As Integer) As Boolean
        Return ComputeCheckSum(String.Format(c_CHK_FORMAT, Key, Code)).Equals(Sum)
    End Function

    Public Shared Function IsActivated() As Boolean
        Dim AppFolder As String
        Dim Key As String
        Dim Code As String
        Dim License() As String
        Dim LicenseFileInfo As IO.FileInfo
        Dim CheckSum As Integer

        AppFolder = AppInfo.Dirs.SettingsDir.FullName
        LicenseFileInfo = New IO.FileInfo(LicenseFileFullName)
        If Not LicenseFileInfo.Exists Then
            LicenseFileInfo = New IO.FileInfo(OldLicenseFileFullName)
            If LicenseFileInfo.Exists Then LicenseFileInfo.MoveTo(LicenseFileFullName)
        End If

        If Not LicenseFileInfo.Exists Then Return False

        License = BriroZo.IO.ReadTextFileContents(LicenseFileFullName).Split(c_PADCHAR)
        If License.GetLength(0) <> 3 Then Return False
        Key = License(0).Trim
        Code = License(1).Trim
        CheckSum = Int32.Parse(License(2).Trim)
        If Not IsAltered(Key, Code, CheckSum) Then
            Dim MachineId As Int32 = BriroZo.Security.GetMachineID
            If Common.Security.GenerateActivationCode(MachineId.ToString, Key).Equals(Code) Then Return True
        End If
        Return False
    End Function

    Public Shared ReadOnly Property ProductKey() As String
        Get
            If s_ProductKey Is Nothing OrElse s_ProductKey.Length = 0 Then ParseLicenseFile()
            Return s_ProductKey.ToUpper
        End Get
    End Property

    Public Shared ReadOnly Property InspectorCount() As Integer
        Get
            If s_LicenseCount = 0 Then ParseLicenseFile()
            Return s_LicenseCount
        End Get
    End Property

    Public Shared ReadOnly Property ApplicationMode() As Common.Security.AppModeEnum
        Get
            If IsActivated() Then
                Return Common.Security.AppModeEnum.LicensedMode
            Else
                Return Common.Security.AppModeEnum.DemoMode
            End If
        End Get
    End Property

End Class
