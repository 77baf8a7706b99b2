Namespace Forms
    ''' <summary>
    ''' The old top-level class Forms (Forms.vb, out of the build: it clashed with this namespace)
    ''' was called as BriroZo.Forms.Display; the one Display that builds is Utils.UI.Forms.Display.
    ''' </summary>
    Public Module FormsDisplay

        Public Function Display(ByVal F As Form) As DialogResult
            Return Utils.UI.Forms.Display(F, Form.ActiveForm)
        End Function

        Public Function Display(ByVal F As Form, ByVal ParentForm As Form) As DialogResult
            Return Utils.UI.Forms.Display(F, If(ParentForm, Form.ActiveForm))
        End Function

    End Module
End Namespace
