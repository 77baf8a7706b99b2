' Parses command-line arguments into a shared collection, reads version and assembly-attribute
' text for the running application, and, only when OLD_DIRTYMANAGER is defined, tracks a dirty
' flag with change events. AlsazoCommandArgs.Init must run before any GetArg call, which otherwise
' throws. Init fills one shared Collection that both GetArg overloads read: named values by key,
' and every value by position. AppInfoBase can only be built by a subclass; its constructor fixes
' the version fields once, and each instance accessor caches the matching shared assembly lookup
' on first call.
Imports System.Reflection

Namespace Objects
Public Class AlsazoCommandArgs

    'Example of command line Args
    '/D:"The Description is in Quotes" /MODEL=mydata.mdl -FILE=Filename.txt arg4 /A=55


    Private Shared m_cxArgs As Collection

    Public Shared Sub Init(ByVal CmdArgs() As String)

        ' Each Init call replaces the collection, so results from an earlier call are dropped.
        m_cxArgs = New Collection

        For Each Arg As String In CmdArgs


            ' The first separator as a 0-based index, plus 2, gives the 1-based Mid position just
            ' after it. With no separator this is 1, so the whole arg becomes the value.
            ' ':' separates only after a '/', '\' or '-' prefix, so paths and URLs stay positional.
            Dim Seps As String = "=:"
            If Mid(Arg, 1, 1).IndexOfAny("/\-") = -1 Then Seps = "="
            Dim iPos As Integer = Arg.IndexOfAny(Seps) + 2 'Value Starts here
            Dim ValueType As String
            Dim ValueName As String
            ' Example: for /MODEL=mydata.mdl the '=' is at index 6, so iPos is 8. The prefix gives
            ' ValueType 2, and ValueName is Mid(Arg, 2, 5), "MODEL". For FILE=x there is no
            ' prefix, so ValueType is 1 and the name starts at the first character.
            If iPos > 2 Then
                ValueType = Mid(Arg, 1, 1).IndexOfAny("/\-") + 2
                ValueName = Mid(Arg, ValueType, iPos - ValueType - 1)
            Else
                ' With no separator, or one in the very first place as in =abc, the arg stays
                ' positional. ValueType is a String, so later 0 reads as False and any other
                ' number as True.
                ValueType = 0
            End If
            ' A value starting with '/', '\' or '-' loses that first character, so /X=/y stores y.
            iPos = IIf(Mid(Arg, iPos, 1).IndexOfAny("/\-") = -1, iPos, iPos + 1)
            Dim Val As String = Mid(Arg, iPos)

            If ValueType Then
                ' Adding a name already present makes Collection.Add throw, and Init stops with
                ' the collection partly filled. Collection keys ignore case, so /a and /A clash.
                m_cxArgs.Add(Val, ValueName)
            Else
                m_cxArgs.Add(Val)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Looks a value up by name; a missing key throws inside Item and is turned into DefaultVal.
    ''' With the sample line at the top, GetArg("MODEL") gives mydata.mdl.
    ''' </summary>
    Public Shared Function GetArg(ByVal Key As String, Optional ByVal DefaultVal As String = Nothing) As String
        CheckInit()
        Try
            Return m_cxArgs.Item(Key)
        Catch
            Return DefaultVal
        End Try
    End Function

    ''' <summary>
    ''' Index is 1-based and counts named and positional values together in argument order, so in
    ''' the sample line arg4 is index 4. Out-of-range indexes give DefaultVal.
    ''' </summary>
    Public Shared Function GetArg(ByVal Index As Integer, Optional ByVal DefaultVal As String = Nothing) As String
        CheckInit()
        Try
            Return m_cxArgs.Item(Index)
        Catch
            Return DefaultVal
        End Try
    End Function

    ''' <summary>
    ''' Both GetArg overloads call this first, so reading before Init throws instead of returning
    ''' DefaultVal.
    ''' </summary>
    Private Shared Sub CheckInit()
        If Not IsInitialized() Then Throw New Exception("AlsazoCommandArgs not yet initialized")
    End Sub


    Public Shared ReadOnly Property IsInitialized() As Boolean
        Get
            Return Not m_cxArgs Is Nothing
        End Get
    End Property

End Class

' Out of the build: Components.DirtyStateManager is the one copy that builds; it took this class's
' IsClean and its report of every Enabled switch (made with a control: New DirtyStateManager(Me)).
#If OLD_DIRTYMANAGER Then
Public Class DirtyManager

    ''' <summary>
    ''' Snapshots the manager's state at the moment of the change, so handlers see the values that
    ''' held when the event was raised.
    ''' </summary>
    Public Class DirtyChangedEventArgs
        Inherits EventArgs

        Public ReadOnly DirtyManager As DirtyManager
        Public ReadOnly IsDirty As Boolean
        Public ReadOnly Enabled As Boolean
        Public ReadOnly OwnerControl As Control

        Public Sub New(ByVal DirtyManager As DirtyManager)
            With DirtyManager
                Me.DirtyManager = DirtyManager
                Me.Enabled = .Enabled
                Me.IsDirty = .IsDirty
                Me.OwnerControl = .OwnerControl
            End With
        End Sub

    End Class

    Public Event DirtyChanged(ByVal sender As Object, ByVal e As DirtyChangedEventArgs)

    Public Sub OnDirtyChanged(ByVal e As DirtyChangedEventArgs)
        RaiseEvent DirtyChanged(Me, e)
    End Sub

    Private _Enabled As Boolean = True
    Private _IsDirty As Boolean = False 'Privately store dirty state immediately

    Private ReadOnly OwnerControl As Control

    Public Sub New(ByVal OwnerControl As Control)
        If OwnerControl Is Nothing Then Throw New Exception("OwnerControl can not be null")
        Me.OwnerControl = OwnerControl
    End Sub


    Public Property Enabled() As Boolean
        Get
            Return _Enabled
        End Get
        Set(ByVal Value As Boolean)
            ' Changing Enabled always clears the dirty flag and raises DirtyChanged, even when the
            ' flag was already clear.
            If _Enabled = Value Then Exit Property
            _IsDirty = False
            _Enabled = Value
            OnDirtyChanged(New DirtyChangedEventArgs(Me))
        End Set
    End Property

    Public Property IsDirty() As Boolean
        Get
            Return _IsDirty
        End Get
        Set(ByVal Value As Boolean)
            ' While disabled, setting IsDirty is ignored and raises nothing; otherwise the event
            ' fires only on a real change.
            If Not _Enabled Then Exit Property
            If _IsDirty = Value Then Exit Property
            _IsDirty = Value
            OnDirtyChanged(New DirtyChangedEventArgs(Me))
        End Set
    End Property

    Public Property IsClean() As Boolean
        Get
            Return Not IsDirty
        End Get
        Set(ByVal Value As Boolean)
            ' Goes through IsDirty so that its Enabled check and event apply here too.
            IsDirty = Not Value
        End Set
    End Property

End Class
#End If

Public Class AppInfoBase
    'Abstract Base Class that provicdes a base for all info
    'between Stops the Default Constructor with New, but we can still use the methods and prop

    'The following can be used in Initializeing your Applications Log
    Public ReadOnly VersionMajor As Integer
    Public ReadOnly VersionMinor As Integer
    Public ReadOnly VersionBuild As Integer
    Public ReadOnly VersionRevision As Integer
    Public ReadOnly VersionWeight As Long
    Public ReadOnly VersionShort As String
    Public ReadOnly VersionFull As String

    ''' <summary>
    ''' Set once per instance; every instance accessor reads its attribute from this assembly.
    ''' </summary>
    Private ReadOnly m_EntryAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly()

    Public DebugMode As Boolean = False

    ''' <summary>
    ''' Protected so only subclasses create instances; the shared lookups still work without one.
    ''' </summary>
    Protected Sub New()

        ' ProductVersion must have four dot-separated numeric parts. Fewer parts make the array
        ' index throw, and non-numbers make CInt throw.
        Dim arrVersion() As String = Application.ProductVersion.Split(CChar(".")) 'Shared Version
        VersionMajor = CInt(arrVersion(0))
        VersionMinor = CInt(arrVersion(1))
        VersionBuild = CInt(arrVersion(2))
        VersionRevision = CInt(arrVersion(3))
        'Take Major, Minor,Build and multiply out digits Add to Revision
        'also you may want something else here eg: Year, DayNumber etc
        VersionWeight = VersionMajor * CInt(10 ^ 7) + VersionMinor * CInt(10 ^ 5) + VersionBuild * CInt(10 ^ 3) + VersionRevision
        VersionShort = String.Format("{0}.{1}", VersionMajor, VersionMinor)
        VersionFull = String.Format("{0}.{1}.{2}.{3}", VersionMajor, VersionMinor, VersionBuild, VersionRevision)

    End Sub

    ''' <summary>
    ''' A Static local in an instance method is kept per instance, so the first call reads the
    ''' attribute from the entry assembly and later calls return the stored text. Each overridable
    ''' accessor below uses the same pattern.
    ''' </summary>
    Public Overridable Function FileTitle() As String 'Instance Proc that can be overriden
        Static strFileTitle As String = FileTitle(m_EntryAssembly)
        Return strFileTitle
    End Function

    ''' <summary>
    ''' Takes the first AssemblyTitleAttribute declared directly on the assembly; with none,
    ''' indexing the empty array throws. The other shared lookups below follow the same rule.
    ''' </summary>
    Public Shared Function FileTitle(ByVal Assembly As System.Reflection.Assembly) As String

        Dim AsmTitle As AssemblyTitleAttribute = _
            Assembly.GetCustomAttributes( _
                GetType(AssemblyTitleAttribute), False _
                )(0)
        Return AsmTitle.Title
    End Function

    Public Overridable Function FileDescription() As String
        Static strFileDescription As String = FileDescription(m_EntryAssembly)
        Return strFileDescription
    End Function

    Public Shared Function FileDescription( _
                ByVal Assembly As System.Reflection.Assembly) As String
        Dim AsmDesc As AssemblyDescriptionAttribute = _
            Assembly.GetCustomAttributes( _
                GetType(AssemblyDescriptionAttribute), False _
                )(0)
        Return AsmDesc.Description
    End Function


    Public Overridable Function PublishingCompany() As String
        Static strPublishingCompany As Object = PublishingCompany(m_EntryAssembly)
        Return strPublishingCompany
    End Function

    Public Shared Function PublishingCompany( _
            ByVal Assembly As System.Reflection.Assembly) As String

        Dim AsmCompany As AssemblyCompanyAttribute = _
            Assembly.GetCustomAttributes( _
                GetType(AssemblyCompanyAttribute), False _
                )(0)
        Return AsmCompany.Company
    End Function


    Public Overridable Function ProductName() As String
        Static strProductName As String = ProductName(m_EntryAssembly)
        Return strProductName
    End Function

    Public Shared Function ProductName(ByVal Assembly As System.Reflection.Assembly) As String
        Dim AsmName As AssemblyProductAttribute = _
            Assembly.GetCustomAttributes( _
                GetType(AssemblyProductAttribute), False _
                )(0)
        Return AsmName.Product
    End Function

    Public Overridable Function CopyrightText() As String
        Static strCopyrightText As String = CopyrightText(m_EntryAssembly)
        Return strCopyrightText
    End Function

    Public Shared Function CopyrightText( _
            ByVal Assembly As System.Reflection.Assembly) As String

        Dim AsmCopyright As AssemblyCopyrightAttribute = _
            Assembly.GetCustomAttributes( _
            GetType(AssemblyCopyrightAttribute), False _
                )(0)
        Dim strCopyright As String = _
            String.Format(AsmCopyright.Copyright, Now.Year)
        Return strCopyright
    End Function

    Public Overridable Function Trademark() As String
        Static strTrademark As String = Trademark(m_EntryAssembly)
        Return strTrademark
    End Function

    Public Shared Function Trademark( _
            ByVal Assembly As System.Reflection.Assembly) As String

        Dim AsmTrademark As AssemblyTrademarkAttribute = _
            Assembly.GetCustomAttributes( _
                GetType(AssemblyTrademarkAttribute), False _
                )(0)
        Return AsmTrademark.Trademark
    End Function

    Public ReadOnly Property ProductNameWithShortVer() As String
        Get
            ' Calls the overridable ProductName, so a subclass override shows here; product X at
            ' version 1.2.x.x gives "X 1.2".
            Return String.Format("{0} {1}", ProductName, VersionShort)
        End Get
    End Property

    Public ReadOnly Property ProductNameWithFullVer() As String
        Get
            Return String.Format("{0} {1}", ProductName, VersionFull)
        End Get
    End Property

End Class
End Namespace
