''' <summary>
''' The Static local in MasterDynamicMenuData is created on first read and returned on every later
''' read, so every manager built here subscribes to and reads the same DynamicMenuData instance.
''' </summary>
Public Module Globals

    ''' <summary>
    ''' Retrieve a global instance of DynamicMenuData.
    ''' The instance returned is unique to the entire application (it it SHARED).
    ''' The same instance will always be returned when calling this function (). 
    ''' </summary>
    ''' <value>
    ''' An instance of DynamicMenuData.  This is always the same instance.
    ''' </value>
    ''' <returns>
    ''' An instance of DynamicMenuData.  This is always the same instance.
    ''' </returns>
    ''' <remarks>
    ''' Although this is an instance, most DynamicMenus components will work using this same
    ''' instance this unless another one is specified.  This allows for consistent default 
    ''' behaviour accross the entire application. You can of course define your own instance
    ''' of menu data if required.
    ''' </remarks>
    Public ReadOnly Property MasterDynamicMenuData() As DynamicMenuData
        Get

            ' Initialize a static instance
            Static cache As New DynamicMenuData

            'Set the invariable return value
            MasterDynamicMenuData = cache

        End Get
    End Property

End Module
