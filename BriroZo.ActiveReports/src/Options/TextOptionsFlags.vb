Namespace Options
<Flags()> _
Public Enum TextOptionsFlags
    ' NOTE: 
    '   When you add items to an Enumeration, you MUST add sequentual values.
    '   ie:  1, 2, 4, 8, 16, 32, ...  such that value are both sequential and 
    '        each values is twice the value of the one preceeding it
    '
    Font = 1
    Color = 2
    Alignment = 4
    Text = 8
    Visible = 16
    ''' <summary>
    ''' All is the sum 1+2+4+8+16 = 31. It must be raised whenever a flag is added.
    ''' </summary>
    All = 31
End Enum

End Namespace
