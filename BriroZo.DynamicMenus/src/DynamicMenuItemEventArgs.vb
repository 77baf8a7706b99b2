Imports System.ComponentModel

Public Class DynamicMenuItemEventArgs : Inherits HandledEventArgs

    Public ReadOnly Item As DynamicMenuItem

    ''' <summary>
    ''' Handled starts as False, so a handler must set it to mark the click as dealt with.
    ''' </summary>
    Public Sub New(ByVal Item As DynamicMenuItem)
        MyClass.New(Item, False)
    End Sub

    Public Sub New(ByVal Item As DynamicMenuItem, ByVal InitialHandledVal As Boolean)
        MyBase.New(InitialHandledVal)
        Me.Item = Item
    End Sub

End Class
