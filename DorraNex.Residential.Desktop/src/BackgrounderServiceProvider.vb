''' <summary>
''' Construction type class. Takes a form type and arguments and returns an instance. 
''' </summary>
Public Class BackgrounderServiceProvider

    Public Shared ReadOnly BackgroundPageSize As System.Drawing.Size = New System.Drawing.Size(1024, 768)

    Public Shared Function LoadForm(ByVal formType As Type, ByVal ParamArray args() As Object) As System.Windows.Forms.Form


        ' formType must derive from Form and have a constructor matching args, otherwise creation
        ' or the cast throws.
        Dim Form As System.Windows.Forms.Form = CType(Activator.CreateInstance(formType, args), System.Windows.Forms.Form)
        Form.Size = BackgroundPageSize

        Return Form
    End Function
End Class
