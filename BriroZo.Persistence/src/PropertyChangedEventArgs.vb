Option Compare Text

<CLSCompliant(True)> _
Public Class PropertyChangedEventArgs
  Inherits EventArgs

  ''' <summary>
  ''' Both fields are set only by the constructor and cannot change afterwards.
  ''' </summary>
  Public ReadOnly PropertyName As String
  Public ReadOnly Value As Object

  ''' <summary>
  ''' Neither argument is checked, so a Nothing or empty PropertyName is stored as given.
  ''' </summary>
  Public Sub New(ByVal PropertyName As String, ByVal Value As Object)

    MyBase.New()

    Me.PropertyName = PropertyName
    Me.Value = Value

  End Sub

  ''' <summary>
  ''' For example, "Width = '10'". A Nothing value shows as ''.
  ''' </summary>
  Public Overrides Function ToString() As String

    Return String.Format("{0} = '{1}'", PropertyName, Value)

  End Function

End Class
