' Holds application-wide state as one lazily created instance: the directory helper used for
' schema, settings and image paths, and the current run mode. Mode starts as DemoMode, so the
' DemoMode property returns True until some code assigns another mode.
Option Compare Text

Imports DorraNex.Common.Exceptions
Imports DorraNex.Common.Security
Imports DorraNex.Common.Settings
Imports BriroZo.Utils.IO

Namespace Objects
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
Public Class AppInfoClass
    Inherits BriroZo.Objects.AppInfoBase

    ''' <summary>
    ''' Shares the single AppDirsClass instance, so every caller resolves paths through the same
    ''' object.
    ''' </summary>
    Public Dirs As AppDirsClass = AppDirsClass.GetSingleInstance
    Public Mode As AppModeEnum = AppModeEnum.DemoMode

#Region "Singleton"
    ''' <summary>
    ''' The constructor is private, so the only way to get an instance is GetSingleInstance.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Function GetSingleInstance() As AppInfoClass
        Static SingleInstance As New AppInfoClass
        Return SingleInstance
    End Function
#End Region

    Public ReadOnly Property DemoMode() As Boolean
        Get
            Return Mode = AppModeEnum.DemoMode
        End Get
    End Property
End Class
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
End Namespace
